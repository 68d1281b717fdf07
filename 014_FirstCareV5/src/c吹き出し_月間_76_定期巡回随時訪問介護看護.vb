' Drives the editing balloon for one schedule entry of service kind 76. It binds the form
' f吹き出し_76_定期巡回随時訪問介護看護 to the shared balloon base class, loads the entry and the user's month
' data into the controls, and writes the controls back into the c月間スケジュール76_定期巡回随時訪問介護看護 held in
' mData. The constructor wires nearly every control to クライアントForm_Value_Changed or
' クライアントForm_RadioButton_Changed, and both handlers end in InvokeScreen2Data. That method copies
' the screen into the schedule, settles which office holds each once-per-month addition,
' validates, and sets lblMsg and the OK button. Choosing an office runs
' クライアントForm_事業所選択後のデフォルト値を設定, which caches that office's settings and reseeds the controls from
' the month's existing rows. Code that sets controls from code wraps the change in
' _DisableControlEvent and _EnableControlEvent, and on OK the month's fixed-fee rows can be turned
' into 日割 periods.
Imports FCLib
Imports FirstCareV5.c請求_月単位情報


Public Class c吹き出し_月間_76_定期巡回随時訪問介護看護
    Inherits c吹き出し_画面_共通
    ''' <summary>
    ''' Created in the constructor and registered as Run.クライアントForm. Getフォーム_クライアント and every 画面_
    ''' property hand its controls to the base class, and クライアントForm_Nothing drops the reference.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_76_定期巡回随時訪問介護看護

    ''' <summary>
    ''' Built in the constructor from the control list, the user's billing data and the schedule.
    ''' Its スケジュールデータ is the c月間スケジュール76 object that InvokeScreen2Data writes into, and it is
    ''' replaced by the rebuilt schedule after a pass with no 公費 error.
    ''' </summary>
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Care level for each day of the month, filled for indices 1 to 31 in the constructor; index 0
    ''' is never filled. Createサービス種類別スケジュール reads the start day's level, and InvokeScreen2Data
    ''' rejects any selected day whose level contains 要支援.
    ''' </summary>
    Private m要介護度リスト(31) As String
    ''' <summary>
    ''' Selected-day flags indexed by day 1 to 31, sized by ReDim in the constructor. The list is
    ''' kept in step with the calendar: it is copied from the calendar after 初期表示_共通, on calendar
    ''' clicks and in s_renewカレンダー選択日, and handed back to the calendar when the two differ.
    ''' </summary>
    Private m提供票日付リスト() As Boolean
    ''' <summary>
    ''' Copied from Run.吹き出し表示直前の_スケジュールは新規吹き出し at the start of 初期表示処理. Only a new balloon may
    ''' normally change the 給付単位 radios and the special service kinds, and only a new one gets
    ''' automatic 日割 defaults; f_check月額報酬から日割への変更可能 returns False for it.
    ''' </summary>
    Private mIs新規吹き出し As Boolean
    ''' <summary>
    ''' Registered base row (定期巡回, 随時訪問 or 随時対応) that a 減算 row belongs to, or Nothing. It is looked
    ''' up again by s_find減算行のとき登録済み親の本体行 each time the enable state or the parent information is
    ''' refreshed.
    ''' </summary>
    Private m減算行のとき親の本体行_スケジュール As c月間DB_データ


    ''' <summary>
    ''' Read only by s_setコントロール有効_無効. While True, the 随時 radios, 初期加算 and the 同一建物減算日割 radios are
    ''' disabled.
    ''' </summary>
    Dim mIsサービス種別のロック As Boolean
    ''' <summary>
    ''' Starts True so that the call to クライアントForm_事業所選択後のデフォルト値を設定 made by 初期表示処理 only caches the
    ''' office settings and returns before touching any control. 初期表示処理 sets it to False right
    ''' after, so later office choices also reset the controls.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True

    Private mIsサービス種別固定フラグ As Boolean = False
    ''' <summary>
    ''' PK of the office last passed to クライアントForm_事業所選択後のデフォルト値を設定; s_set看護系加算のデフォルト設定 matches
    ''' month rows against it rather than against the schedule's own office.
    ''' </summary>
    Private m選択済み_FK_事業所 As String
    ''' <summary>
    ''' 施設区分 of the chosen office for the billing month. A value of 2 makes
    ''' s_set既存のスケジュールから訪問介護看護費区分のデフォルト設定 pick RadioButton23 when no existing category is found, and
    ''' カテゴリ別共通リスト_Clicking checks a clicked office only when this value is not empty.
    ''' </summary>
    Private m施設区分 As String

    ''' <summary>
    ''' Snapshot of the schedule's 指定済み_特別管理加算_区分, taken when an office is chosen. When the user
    ''' checks chk特別管理加算 again for an office that already holds the designation, a stored 2 restores
    ''' rdo特別管理加算Ⅰ and a stored 3 restores rdo特別管理加算Ⅱ.
    ''' </summary>
    Private m特別管理加算区分_設定済み値 As String
    ''' <summary>
    ''' Office settings for the billing month, cached by クライアントForm_事業所選択後のデフォルト値を設定. They decide
    ''' which addition checkboxes are forced off when an office is chosen and when
    ''' クライアントForm_Value_Changed warns that the user's choice differs from the office setting.
    ''' </summary>
    Private m緊急時訪問看護加算_デフォルト値 As String
    Private m特別管理体制_デフォルト値 As String
    Private m市町村独自加算_デフォルト値 As String

    Private m総合マネジメント体制強化加算_デフォルト値 As String


    ''' <summary>
    ''' Set by クライアントForm_Value_Changed to the control that raised the current change, and reset to
    ''' Nothing before and after that handler's InvokeScreen2Data call. InvokeScreen2Data moves the
    ''' designated office of an addition only when the matching field is set, so the designation
    ''' changes on a direct user toggle and not on a plain recomputation.
    ''' </summary>
    Private mCtl_chk緊急時加算 As Control
    Private mCtl_chk特別管理加算 As Control
    Private mCtl_chk退院時共同 As Control
    Private mCtl_chkターミナル As Control
    ''' <summary>
    ''' When True, s_renewカレンダー選択日 rebuilds the calendar's day lists. It is raised around calendar
    ''' clicks, 給付単位 and 日割 combo changes, and the refresh at the end of s_setコントロール有効_無効.
    ''' </summary>
    Private mIsカレンダーClick As Boolean


    ''' <summary>
    ''' The order of steps matters. The form must exist and its 市町村独自加算 combo must be filled before
    ''' the handlers are attached and before CreateControlList is used to build mData, and the day
    ''' list is sized before anything writes to it. When a day list is passed in, the calendar is
    ''' locked; when none is passed, the schedule's start day is marked unless this is the weekly
    ''' variant.
    ''' </summary>
    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール76_定期巡回随時訪問介護看護, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean)
        MyBase.New()

        ' The office list is narrowed by the first two characters of the schedule's サービス種類.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        'クライアントの*FORM"作成（自動作成によるもの以外）
        Me.クライアントForm = New f吹き出し_76_定期巡回随時訪問介護看護

        ' The current Run.クライアントForm is kept in Run.SaveクライアントForm before this form takes its
        ' place.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = Me.クライアントForm

        ' Filled for the schedule's service kind before AddHandler_Sub runs, so filling the combo
        ' reaches none of this class's handlers.
        c登録_事業所画面.Make市町村独自加算Combo(Me.クライアントForm.cmb市町村独自加算, iスケジュールデータ.intサービス種類)
        Me.AddHandler_Sub()

        ' mData is assigned only after the handlers are attached; both handlers read mData, so no
        ' control may change between these two steps.
        Me.mData = New c吹き出し_データ_共通(Me.CreateControlList, riyosyaInf, iスケジュールデータ, Nothing)

        クライアントForm.dateカレンダー._Myデフォルト年月 = fc.d日付関係.月初(Me.請求_利用者情報.請求年月_月初)

        ' Index 0 is not used; days map to indices 1 to 31.
        ReDim Me.m提供票日付リスト(31)
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = False
            ' For a 期間 schedule only the two ends of the first run of selected days are copied.
            ' Example: days 5 to 8 selected. The first loop copies day 5 and stops; the second
            ' skips 6 and 7 because each next day is selected and copies day 8, so 5 and 8 are
            ' True and 6 and 7 stay False. With only day 5 selected, the second loop stops at day
            ' 6 and copies its False.
            If iスケジュールデータ.Is小規模多機能_期間_スケジュール Then
                Dim i As Integer
                i = 1
                For i = 1 To 31
                    Me.m提供票日付リスト(i) = i提供票_日付リスト(i)
                    If Me.m提供票日付リスト(i) Then
                        Exit For
                    End If
                Next
                ' When no day is selected the first loop ends with i at 32, so this loop does not
                ' run and only False values were copied.
                For i = i + 1 To 31
                    ' Testing 31 first keeps i + 1 from going past day 31. The run ends at the
                    ' first day that is not selected or whose next day is not selected.
                    If 31 = i OrElse Not i提供票_日付リスト(i) OrElse Not i提供票_日付リスト(i + 1) Then
                        Me.m提供票日付リスト(i) = i提供票_日付リスト(i)
                        Exit For
                    End If
                Next
            Else
                ' Every day is copied, and the same list is given to the calendar as its
                ' selection.
                For i As Integer = 1 To 31
                    Me.m提供票日付リスト(i) = i提供票_日付リスト(i)
                Next
                クライアントForm.dateカレンダー._My選択日リスト = Me.m提供票日付リスト
            End If
        End If

        For i As Integer = 1 To 31
            Me.m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next

        ' With no day list, the start date's day of month is marked, e.g. a start on the 14th sets
        ' index 14. The weekly variant c吹き出し_週間_76_定期巡回随時訪問介護看護 leaves the list empty.
        If i提供票_日付リスト Is Nothing Then
            If Not mAdo.isNullDate(iスケジュールデータ.サービス開始_日時) Then
                If Not (TypeOf Me Is c吹き出し_週間_76_定期巡回随時訪問介護看護) Then
                    Me.m提供票日付リスト(fc.d日付関係.日付D_Int(iスケジュールデータ.サービス開始_日時)) = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each 画面_ property hands the base class one control of this form, so the shared base code can
    ''' read and set it without knowing the form's own control names.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_base背景() As PictureBox
        Get
            Return Me.クライアントForm.base背景
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_picタイトル() As PictureBox
        Get
            Return Me.クライアントForm.picタイトル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル() As Label
        Get
            Return Me.クライアントForm.lblサービス種類タイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_dateカレンダー() As MyCalendar
        Get
            Return Me.クライアントForm.dateカレンダー
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_text開始時間() As MyTime
        Get
            Return Me.クライアントForm.time開始時間
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_text終了時間() As MyTime
        Get
            Return Me.クライアントForm.time終了時間
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl時間間隔() As Label
        Get
            Return Me.クライアントForm.lblDuration
        End Get
    End Property
    ''' <summary>
    ''' Both date panels return Nothing, so any base-class use of 画面_lbl開始日 or 画面_lbl終了日 receives no
    ''' control for this screen.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl開始日() As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl終了日() As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblMsg() As Label
        Get
            Return Me.クライアントForm.lblMsg
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl単位数() As Label
        Get
            Return Me.クライアントForm.lbl単位数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl事業所名称() As Label
        Get
            Return Me.クライアントForm.lbl事業所名称
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_OK_ボタン() As Button
        Get
            Return Me.クライアントForm.btnOK
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Cancel_ボタン() As Button
        Get
            Return Me.クライアントForm.btnCancel
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_削除_ボタン() As Button
        Get
            Return Me.クライアントForm.btn削除
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_ツールチップ() As System.Windows.Forms.ToolTip
        Get
            Return Me.クライアントForm.ToolTip1
        End Get
    End Property


    ''' <summary>
    ''' 給付単位 radios and 日割 controls for the base class; the 日割 combos use day numbers as their
    ''' indices, so index 11 means day 11.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_給付単位_１ヶ月() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio給付単位_１ヶ月
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_給付単位_日割り() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio給付単位_日割り
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb日割_開始日() As System.Windows.Forms.ComboBox
        Get
            Return Me.クライアントForm.cmb日割_開始日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb日割_終了日() As System.Windows.Forms.ComboBox
        Get
            Return Me.クライアントForm.cmb日割_終了日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl日割_期間() As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lbl日割り期間
        End Get
    End Property

    ''' <summary>
    ''' The サービス提供強化加算 levels are held by generically named RadioButtonNN controls;
    ''' s_set既存のスケジュールから加算などのデフォルト設定 sets them only through these properties.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton15
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton14
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton13
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton12
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton19
        End Get
    End Property

    ''' <summary>
    ''' Region panel and the two 中山間地域 checkboxes; s_set既存のスケジュールから加算などのデフォルト設定 checks the boxes
    ''' when the stored value is 2.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_事業所提供地域() As System.Windows.Forms.Panel
        Get
            Return Me.クライアントForm.Panel5
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域事業所() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.CheckBox1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域利用者() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.CheckBox4
        End Get
    End Property

    ''' <summary>
    ''' 処遇改善加算 levels なし to Ⅴ and the 特定処遇改善加算 radios and panel, read by IsDataOK through the
    ''' base-class checks.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton11
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton10
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton9
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton8
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.RadioButton18
        End Get
    End Property


    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.rb処遇改善加算Ⅴ
        End Get
    End Property


    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio特定処遇改善加算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio特定処遇改善加算_Ⅰ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio特定処遇改善加算_Ⅱ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算() As System.Windows.Forms.Panel
        Get
            Return Me.クライアントForm.pnl特定処遇改善加算
        End Get
    End Property


    Public Overrides ReadOnly Property 画面_ターミナルケア加算() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.chkターミナルケア
        End Get
    End Property

    ''' <summary>
    ''' 同一建物居住減算 radios for なし, 20人以上 and 50人以上; InvokeScreen2Data refuses 20人以上 and 50人以上 in
    ''' several cases.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_同一建物居住減算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio同一建物居住減算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_同一建物居住減算_20人以上() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio同一建物居住減算_20人以上
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_同一建物居住減算_50人以上() As System.Windows.Forms.RadioButton
        Get
            Return Me.クライアントForm.radio同一建物居住減算_50人以上
        End Get
    End Property


    ''' <summary>
    ''' Reads the weekday string stored on the schedule; mData.スケジュールデータ must hold a c月間スケジュール76
    ''' instance.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護 = mData.スケジュールデータ

            Return bpc._週間データ用_曜日
        End Get
    End Property

    ''' <summary>
    ''' Builds a new schedule object from the current c月間スケジュール76 state for the given start and end.
    ''' The care level is the start day's entry in m要介護度リスト, the flags for terminal care, 緊急時訪問看護
    ''' and 通所利用減算 are passed as the strings 2.あり or 1.なし, and the 同一建物居住減算 value is set after
    ''' construction.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As DateTime, ByVal サービス終了日時 As DateTime, jjV2 As cCashJigyosyo) As c請求_基本
        Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護 = Nothing

        With CType(mData.スケジュールデータ, c月間スケジュール76_定期巡回随時訪問介護看護)
            Dim 要Care度 As String
            Dim is訪問看護サービスを行う As Boolean
            Dim is地域密着型施設区分 As String

            要Care度 = Me.m要介護度リスト(fc.d日付関係.日付D_Int(サービス開始日時))
            ' 施設区分 is taken from the service name when the schedule already has one, otherwise
            ' from the office default. InvokeScreen2Data clears サービス名称 when a 減算 or 初期加算 row is
            ' switched to a base kind, which sends that row down the default path.
            is地域密着型施設区分 = ""
            is訪問看護サービスを行う = False
            If "" <> .サービス名称 Then
                is地域密着型施設区分 = c月間DB_データ.f_Get定期巡回随時訪問介護看護_施設区分(.サービス名称)
                is訪問看護サービスを行う = c月間DB_データ.f_Is定期巡回随時訪問介護看護_訪問看護サービスを行う(.サービス名称)
            Else
                is地域密着型施設区分 = 事業所情報デフォルト値_施設区分
                is訪問看護サービスを行う = 1 = fc.ToInt(is地域密着型施設区分)
            End If


            bpc = New c月間スケジュール76_定期巡回随時訪問介護看護(
                 fc.ToInt(.サービス種類),
                 True,
                 .更新キー,
                 jjV2,
                 mData.請求_利用者情報.公費リスト,
                 要Care度,
                 サービス開始日時,
                 サービス終了日時,
                 ._s訪問介護看護費区分,
                 ._sサービス種別,
                 ._s有無_看護サービスあり,
                 ._s資格者区分,
                 IIf(._s有無_ターミナルケア, "2.あり", "1.なし"),
                 "1.非該当",
                 ._s死亡日,
                 IIf(._s有無_緊急時訪問看護, "2.あり", "1.なし"),
                 ._s特別管理加算区分,
                 ._s指定済み_緊急時訪問加算_FK_事業所,
                 ._s指定済み_特別管理加算_FK_事業所,
                 ._s指定済み_特別管理加算_区分,
                 ._s指定済み_退院時共同指導加算_FK_事業所_1回目,
                 ._s指定済み_退院時共同指導加算_サービス種類_1回目,
                 ._s摘要_指導加算_指導日_1回目,
                 ._s指定済み_退院時共同指導加算_FK_事業所_2回目,
                 ._s指定済み_退院時共同指導加算_サービス種類_2回目,
                 ._s摘要_指導加算_指導日_2回目,
                 ._s指定済み_ターミナルケア加算_FK_事業所,
                 .Is日割タイプ,
                 .日割_サービス開始日付,
                 .日割_サービス終了日付,
                 .日割_月間リスト,
                 ._s市町村独自加算,
                 IIf(._s有無_通所利用減算, "2.あり", "1.なし"),
                 ._s有無_総合マネジメント体制強化加算,
                 .Is中山間地域_事業所加算,
                 .Is中山間地域_利用者加算,
                 is地域密着型施設区分,
                 .対象_XX_サービス提供体制強化,
                 加算_介護職員処遇改善加算,
                 ._s生活機能向上連携加算,
                 加算_同一建物居住減算_20人以上Or50人以上,
                 FCLib.PropRes.Selected利用者,
                 加算_介護職員等特定処遇改善加算
                    )
        End With
        ' The base-class 20人以上Or50人以上 value is converted by cVal.To_1なし_or_2_20人以上_or_3_50人以上 and
        ' stored on the new object.
        bpc.対象_XX_同一建物居住減算 = cVal.To_1なし_or_2_20人以上_or_3_50人以上(fc.ToInt(加算_同一建物居住減算_20人以上Or50人以上))
        Return bpc
    End Function
    ''' <summary>
    ''' Called when the form starts: controls are initialised, a weekly balloon gets its weekly
    ''' setup while a monthly one shows the calendar, and only then does 初期表示処理 load the data into
    ''' them.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With Me.クライアントForm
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
        Me.クライアントForm = Nothing
    End Sub


    ''' <summary>
    ''' These two overrides give the base class this balloon's data holder and form.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function

    ''' <summary>
    ''' Rejects the input when the 介護職員処遇改善加算 value is unset or the 特定処遇改善加算 requirements fail;
    ''' isNew is not consulted.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        If is介護職員処遇改善加算_算定値_未設定() Then
            Return False
        End If
        If Me.is介護職員等特定処遇改善加算_算定要件NG Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs the base OK handling first, then spreads a 日割 choice over the month's rows.
    ''' s_make全スケジュールを月額報酬から日割へ変更 does nothing unless the schedule is 日割 and the month is not yet
    ''' flagged 日割.
    ''' </summary>
    Public Overrides Sub btnOK_Click_Extra()
        MyBase.btnOK_Click_Extra()
        Me.s_make全スケジュールを月額報酬から日割へ変更()
    End Sub


    ''' <summary>
    ''' Asserts that office data was passed, replaces errItems with a new empty list and returns
    ''' True; no office property is examined.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As System.Collections.Generic.List(Of String)) As Boolean
        FCLib.fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)

        Dim result As Boolean = True
        Dim エラー項目 As String = ""
        Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護 = mData.スケジュールデータ

        With iキャッシュ_データ
        End With
        Return result
    End Function
    ''' <summary>
    ''' Loads the schedule into the form in a fixed order: office settings, fee category and
    ''' additions, service-kind radios, nursing additions, 退院時共同指導加算, terminal care, the 減算 parent,
    ''' the calendar, and last a first InvokeScreen2Data pass with events on. Later steps read
    ''' controls that earlier ones set; for example s_setコントロール有効_無効 depends on the fee-category
    ''' radios being set first.
    ''' </summary>
    Sub 初期表示処理()
        With Me.クライアントForm
            Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護 = mData.スケジュールデータ

            mIs新規吹き出し = Run.吹き出し表示直前の_スケジュールは新規吹き出し
            Dim jjV2 As cCashJigyosyo
            ' With an office already chosen, its settings are cached; because mIsScreen2Dataの処理中
            ' is still True, that call returns before it changes any control. Without an office
            ' the 1ヶ月 給付単位 is preselected.
            If "" <> bpc.FK_事業所 Then

                jjV2 = mCashManager.Get_サービス事業所情報_PK_Key(bpc.FK_事業所)

                Me.クライアントForm_事業所選択後のデフォルト値を設定(jjV2)

                ' The working 特別管理加算区分 starts from the designated 区分 stored on the schedule.
                bpc._s特別管理加算区分 = bpc._s指定済み_特別管理加算_区分

            Else
                .radio給付単位_１ヶ月.Checked = True
            End If


            ' From here on, choosing an office also resets the controls.
            Me.mIsScreen2Dataの処理中 = False

            Dim a総合事業者 As String = bpc._s有無_総合マネジメント体制強化加算
            Dim a生活機能 As String = bpc._s生活機能向上連携加算


            ' A 通所利用減算 row takes its fee category from the stored 訪問介護看護費区分: 1 checks
            ' RadioButton7, 2 RadioButton22 and 3 RadioButton23.
            If bpc._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.通所利用減算 Then
                .RadioButton7.Checked = 1 = fc.ToInt(bpc._s訪問介護看護費区分)
                .RadioButton22.Checked = 2 = fc.ToInt(bpc._s訪問介護看護費区分)
                .RadioButton23.Checked = 3 = fc.ToInt(bpc._s訪問介護看護費区分)
            ElseIf mIs新規吹き出し Then
                If 2 = fc.ToInt(事業所情報デフォルト値_施設区分) Then
                    .RadioButton23.Checked = True
                Else
                    .RadioButton7.Checked = 1 = fc.ToInt(bpc._s訪問介護看護費区分)
                    .RadioButton22.Checked = 2 = fc.ToInt(bpc._s訪問介護看護費区分)
                    .RadioButton23.Checked = 3 = fc.ToInt(bpc._s訪問介護看護費区分)
                End If
                Dim is当月のデータを反映 = False
                For Each db As c月間DB_データ In Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト
                    If db.Intサービス種類 = bpc.intサービス種類 AndAlso (bpc.FK_事業所 <> "") Then
                        If db.FK_サービス事業所 = bpc.FK_事業所 Then
                            Select Case CType(fc.ToInt(db.対象_7X_小規模多機能_サービス種別), en.定期巡回随時訪問介護看護サービス種別)

                                Case _
                                en.定期巡回随時訪問介護看護サービス種別.初期加算, _
                                en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１, _
                                en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２, _
                                en.定期巡回随時訪問介護看護サービス種別.通所利用減算
                                    Continue For
                                Case en.定期巡回随時訪問介護看護サービス種別.未定義
                                    Continue For


                                Case Else
                                    a総合事業者 = db.対象_7X_総合マネジメント体制強化加算
                                    is当月のデータを反映 = True
                                    Exit For
                            End Select
                        End If
                    End If
                Next
                '前月がない場合には事業者情報の設定を使う。
                If is当月のデータを反映 = False Then
                    a総合事業者 = mCashManager.Get_サービス事業所情報_PK_Key(bpc.FK_事業所).f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(bpc.intサービス種類, fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初))
                End If
                ' The first row of the same service and office carrying 同一建物居住減算 sets both the
                ' radios and the schedule value, so a new balloon starts from what the registered
                ' rows already use.
                If bpc.FK_事業所 IsNot Nothing Then
                    Dim dbFirst As c月間DB_データ = System.Linq.Enumerable.FirstOrDefault(Of c月間DB_データ)(Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト.Where(Function(md) md.Intサービス種類 = bpc.intサービス種類 AndAlso (bpc.FK_事業所 <> "") AndAlso md.FK_サービス事業所 = bpc.FK_事業所 AndAlso md.Is同一建物居住減算))
                    If dbFirst IsNot Nothing Then
                        'デフォルト
                        cVal.ToRadioButton_なし_Ⅰ_Ⅱ(Me.画面_同一建物居住減算_なし, Me.画面_同一建物居住減算_20人以上, Me.画面_同一建物居住減算_50人以上, dbFirst.対象_XX_同一建物居住減算_20人以上or50人以上)
                        bpc.対象_XX_同一建物居住減算_20人以上or50人以上 = dbFirst.対象_XX_同一建物居住減算_20人以上or50人以上
                    End If
                End If
            Else
                ' An existing base row takes its fee category from its service name: 施設区分 1
                ' without nursing checks RadioButton7, 施設区分 1 with nursing checks RadioButton22,
                ' and 施設区分 2 checks RadioButton23.
                .RadioButton7.Checked = 1 = fc.ToInt(c月間DB_データ.f_Get定期巡回随時訪問介護看護_施設区分(bpc.サービス名称)) AndAlso Not c月間DB_データ.f_Is定期巡回随時訪問介護看護_訪問看護サービスを行う(bpc.サービス名称)
                .RadioButton22.Checked = 1 = fc.ToInt(c月間DB_データ.f_Get定期巡回随時訪問介護看護_施設区分(bpc.サービス名称)) AndAlso c月間DB_データ.f_Is定期巡回随時訪問介護看護_訪問看護サービスを行う(bpc.サービス名称)
                .RadioButton23.Checked = 2 = fc.ToInt(c月間DB_データ.f_Get定期巡回随時訪問介護看護_施設区分(bpc.サービス名称))
            End If
            cVal.ToCheckBox_あり(.chk総合マネジメント体制強化加算, cVal.Isあり(a総合事業者))
            cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radio生活機能向上連携加算_なし, .radio生活機能向上連携加算_Ⅰ, .radio生活機能向上連携加算_Ⅱ, a生活機能)

            cVal.ToRadioButton_なし_Ⅰ_Ⅱ(Me.画面_同一建物居住減算_なし, Me.画面_同一建物居住減算_20人以上, Me.画面_同一建物居住減算_50人以上, bpc.対象_XX_同一建物居住減算_20人以上or50人以上)
            ' RadioButton6, RadioButton16 and RadioButton17 carry the base kinds 定期巡回, 随時対応 and
            ' 随時訪問; the next four radios carry the 初期加算 and 減算 kinds.
            .RadioButton6.Checked = (bpc._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.定期巡回)
            .RadioButton16.Checked = (bpc._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.随時対応)
            .RadioButton17.Checked = (bpc._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.随時訪問)

            .radioサービス種別_初期加算.Checked = (en.定期巡回随時訪問介護看護サービス種別.初期加算 = bpc._sサービス種別)
            .radioサービス種別_通所利用減算.Checked = (en.定期巡回随時訪問介護看護サービス種別.通所利用減算 = bpc._sサービス種別)
            .radioサービス種別_同一建物減算日割１.Checked = (en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１ = bpc._sサービス種別)
            .radioサービス種別_同一建物減算日割２.Checked = (en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２ = bpc._sサービス種別)


            ' The care and nursing variants are split by _s有無_看護サービスあり: 定期巡回 uses
            ' radioサービス種別_通常サービス or RadioButton1, 随時訪問 uses RadioButton20 or RadioButton21, and
            ' 随時対応 has no variant.
            .radioサービス種別_通常サービス.Checked = bpc._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.定期巡回 AndAlso Not bpc._s有無_看護サービスあり
            .RadioButton1.Checked = bpc._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.定期巡回 AndAlso bpc._s有無_看護サービスあり
            .RadioButton20.Checked = bpc._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.随時訪問 AndAlso Not bpc._s有無_看護サービスあり
            .RadioButton21.Checked = bpc._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.随時訪問 AndAlso bpc._s有無_看護サービスあり

            ' The combo index is the stored value minus 1, so a stored 1 selects index 0; a value
            ' of 0 or less leaves the combo as it is.
            If 0 < bpc._s市町村独自加算 Then
                .cmb市町村独自加算.SelectedIndex = bpc._s市町村独自加算 - 1

            End If

            Me.s_setコントロール有効_無効()

            ' 一体型 means fee category 2; only then are 資格者区分 and terminal care filled from the
            ' schedule.
            Dim is一体型 As Boolean = (2 = fc.ToInt(bpc._s訪問介護看護費区分))
            '緊急時訪問
            .chk緊急時訪問加算.Checked = bpc._s有無_緊急時訪問看護 _
                AndAlso bpc._s指定済み_緊急時訪問加算_FK_事業所 = bpc.FK_事業所
            ' chk緊急時訪問加算 and chk特別管理加算 are checked only when the addition is designated to this
            ' schedule's own office, and 特別管理 also needs a 区分 above 1. A designated 区分 of 2 checks
            ' rdo特別管理加算Ⅰ and 3 checks Ⅱ; any other state clears and disables both radios.
            .chk特別管理加算.Checked = 1 < fc.ToInt(bpc._s特別管理加算区分) _
                AndAlso (bpc._s指定済み_特別管理加算_FK_事業所 = bpc.FK_事業所)
            If .chk特別管理加算.Checked AndAlso 2 = fc.ToInt(bpc._s指定済み_特別管理加算_区分) Then
                .rdo特別管理加算Ⅰ.Checked = True
            ElseIf .chk特別管理加算.Checked AndAlso 3 = fc.ToInt(bpc._s指定済み_特別管理加算_区分) Then
                .rdo特別管理加算Ⅱ.Checked = True
            Else
                .rdo特別管理加算Ⅰ.Checked = False
                .rdo特別管理加算Ⅱ.Checked = False
                .rdo特別管理加算Ⅰ.Enabled = False
                .rdo特別管理加算Ⅱ.Enabled = .rdo特別管理加算Ⅰ.Enabled
            End If


            ' 退院時共同指導加算 comes from the month-level data. Each occurrence box is checked when that
            ' occurrence has a designated office, and its date comes from the month data;
            ' otherwise the fallback is the Date literal #12:00:00 AM#, which in Visual Basic is
            ' midnight of 1 January of year 1.
            .chk退院時共同指導加算.Checked = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ._pIs退院時共同指導加算を算定中
            .date退院時共同指導加算1回目_指導日._My日付 = FCLib.DateJp.CDate(IIf(("" = 請求_利用者情報._p予定または実績_月単位情報DBデータ._p退院時共同指導加算_FK_事業所_1回目) = False, 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_摘要_指導日_1回目, #12:00:00 AM#))
            .date退院時共同指導加算2回目_指導日._My日付 = FCLib.DateJp.CDate(IIf(("" = 請求_利用者情報._p予定または実績_月単位情報DBデータ._p退院時共同指導加算_FK_事業所_2回目) = False, 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_摘要_指導日_2回目, #12:00:00 AM#))

            .chk退院時共同指導加算_1回目.Checked = ("" = 請求_利用者情報._p予定または実績_月単位情報DBデータ._p退院時共同指導加算_FK_事業所_1回目) = False
            .chk退院時共同指導加算_2回目.Checked = ("" = 請求_利用者情報._p予定または実績_月単位情報DBデータ._p退院時共同指導加算_FK_事業所_2回目) = False

            ' Combo index for 資格者区分: 0 when not 一体型, 1 when the stored value is empty, otherwise
            ' its ToInt value plus 1, so a stored value whose ToInt is 2 selects index 3.
            ' s_set看護系加算のデフォルト設定 and s_set減算行のときの親の本体行情報 use the same offset.
            Dim 資格者区分Index As Integer = 0
            If is一体型 Then
                If "" = bpc._s資格者区分 Then
                    資格者区分Index = 1
                Else
                    資格者区分Index = fc.ToInt(bpc._s資格者区分) + 1
                End If
            End If
            .cmb資格者区分.SelectedIndex = 資格者区分Index
            Dim is表示_ターミナル加算 = False
            ' The terminal-care panel is shown only on the 実績管理 tab and only while no office holds
            ' ターミナルケア in the month's 実績 data.
            If Run.MajorNo = en.タブボタン_番号.実績管理 Then
                is表示_ターミナル加算 = "" = Me.請求_利用者情報.DB月単位情報_実績.ターミナルケア算定_FK_事業所
            End If
            .panelターミナルケア.Visible = is表示_ターミナル加算
            ' For 一体型, a death date found on a nursing row turns terminal care on before the
            ' checkbox is set from the schedule, so that date is kept.
            If is一体型 Then
                Me.s_setターミナルケア_死亡日()
            End If
            .chkターミナルケア.Checked = is一体型 AndAlso bpc._s有無_ターミナルケア
            ' The parent base row is looked up so that a 減算 row shows the parent's fee category,
            ' 資格者区分 and 市町村独自加算.
            Me.m減算行のとき親の本体行_スケジュール = Me.s_find減算行のとき登録済み親の本体行()
            Me.s_set減算行のときの親の本体行情報()

            ' 初期表示_共通 may change the calendar, so its selection is copied back into m提供票日付リスト
            ' afterwards.
            Me.初期表示_共通(Me.m提供票日付リスト)
            Array.Copy(.dateカレンダー._My選択日リスト, Me.m提供票日付リスト, .dateカレンダー._My選択日リスト.Length)

            ' Events are turned on before the first InvokeScreen2Data pass, so the pass and every
            ' later user edit are handled.
            Me._EnableControlEvent()
            Me.InvokeScreen2Data()
            ' A special row cannot change into another special kind: 初期加算 and 通所利用減算 rows disable
            ' all other special radios, and 同一建物減算日割 rows disable 通常サービス, 初期加算 and 通所利用減算.
            If .radioサービス種別_初期加算.Checked Then
                .radioサービス種別_通常サービス.Enabled = False
                .radioサービス種別_通所利用減算.Enabled = False
                .radioサービス種別_同一建物減算日割１.Enabled = False
                .radioサービス種別_同一建物減算日割２.Enabled = False
                .lbl同一建物減算日割.Enabled = False
            ElseIf .radioサービス種別_通所利用減算.Checked Then
                .radioサービス種別_通常サービス.Enabled = False
                .radioサービス種別_初期加算.Enabled = False
                .radioサービス種別_同一建物減算日割１.Enabled = False
                .radioサービス種別_同一建物減算日割２.Enabled = False
                .lbl同一建物減算日割.Enabled = False
            ElseIf (.radioサービス種別_同一建物減算日割１.Checked OrElse .radioサービス種別_同一建物減算日割２.Checked) Then
                .radioサービス種別_通常サービス.Enabled = False
                .radioサービス種別_初期加算.Enabled = False
                .radioサービス種別_通所利用減算.Enabled = False
            End If
            ' A new 日割 balloon with a start date preselects the 日割 period holding that day; the
            ' combo indices equal day numbers. Example: periods 1-10 and 11-31 with a start on the
            ' 15th set the combos to 11 and 31.
            If Me.mIs新規吹き出し AndAlso bpc.Is日割タイプ AndAlso Not mAdo.isNullDate(bpc.サービス開始_日時) Then
                Dim dateList As List(Of c請求_月単位情報.c日割_期間)
                dateList = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.f_Make日割期間(bpc.intサービス種類, Me.請求_利用者情報.保険証情報, 0, 0)
                Dim 日 As Integer = fc.d日付関係.日付D_Int(bpc.サービス開始_日時)
                For Each dd As c請求_月単位情報.c日割_期間 In dateList
                    If dd.開始日付 <= 日 AndAlso 日 <= dd.終了日付 Then
                        .cmb日割_開始日.SelectedIndex = dd.開始日付
                        .cmb日割_終了日.SelectedIndex = dd.終了日付
                        Exit For

                    End If
                Next

            End If
            Me.s_set退院時共同指導加算_ツールチップ()

        End With
        m事業所リスト.RefreshJigyosyoList()


        ' In サービス提供 mode the 日割 default is applied once the form has been loaded and the office
        ' list refreshed.
        If fc.Isサービス提供モード Then
            Me.s_set日割期間のデフォルト設定()
        End If

    End Sub

    ''' <summary>
    ''' Copies the screen into the schedule and validates it. It reads the controls into locals,
    ''' settles the designated offices of toggled additions, writes the schedule, refreshes the
    ''' enable state, then either stops with the 公費 message or rebuilds the schedule and runs the
    ''' checks below in order. Each failing check calls s_setエラーステータス, which overwrites lblMsg, so
    ''' most later checks run only while lblMsg is still empty. The result is always True.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If Me.IsScreen2Dataの処理中 Then
            Return True
        End If

        ' Control events are off for the whole pass, so the control assignments made below do not
        ' start another round of change handling.
        Me._DisableControlEvent()
        Call MyBase.InvokeScreen2Data()

        Dim is日割給付 As Boolean = False
        Dim 日割開始日 As Integer = 0
        Dim 日割終了日 As Integer = 0

        Dim 訪問看護サービス種別 As en.定期巡回随時訪問介護看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.未定義
        Dim s市町村独自加算 As Integer = 0

        Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護
        bpc = Me.mData.スケジュールデータ

        Dim サービスコード As String = ""
        Dim 訪問介護看護費区分 As String = ""
        Dim 資格者区分 As String = ""
        Dim is訪問看護サービスを行う As Boolean = False
        Dim 訪問看護指定事業所 As String = ""
        ' Becomes _s特別管理加算区分: 1.なし unless 特別管理 is checked for the own office, and then 2.Ⅰ, 3.Ⅱ,
        ' or empty when neither 区分 radio is checked.
        Dim is自社空を上記以外に指定 As String = "1.なし"
        Dim is看護情報を引き継ぎ_ターミナル As Boolean = False
        Dim sターミナル引き継ぎ日 As Date = Nothing

        ' The designated offices start from the schedule and change only through the checks below;
        ' an empty string means no office holds that addition.
        Dim is自社空を緊急時に指定 As String = bpc._s指定済み_緊急時訪問加算_FK_事業所
        Dim is自社空を特別管理に指定 As String = bpc._s指定済み_特別管理加算_FK_事業所
        Dim is自社空をターミナルに指定 As String = bpc._s指定済み_ターミナルケア加算_FK_事業所
        Dim 自社事業者空 As String = bpc.FK_事業所

        Dim 生活機能向上連携加算 As String = "1.なし"
        Dim 総合マネジメント体制強化加算 As String = "1.なし"

        With Me.クライアントForm
            ' OK is disabled at the start of every pass; s_setエラーステータス also disables it on each
            ' error.
            With .btnOK
                .Enabled = False
            End With
            ' The nursing variants RadioButton1 and RadioButton21 only belong with RadioButton22,
            ' so they are cleared under the other fee categories.
            If .RadioButton22.Checked = False Then
                .RadioButton1.Checked = False
                .RadioButton21.Checked = False

            End If

            ' 日割 start and end are the combo indices, which equal day numbers; both stay 0 for
            ' 1ヶ月.
            If .radio給付単位_１ヶ月.Checked Then
                is日割給付 = False
            End If
            If .radio給付単位_日割り.Checked Then
                is日割給付 = True
                日割開始日 = .cmb日割_開始日.SelectedIndex
                日割終了日 = .cmb日割_終了日.SelectedIndex
            End If

            ' The fee category is stored as a numbered string; later checks compare its ToInt
            ' value with 1, 2 or 3.
            If .RadioButton7.Checked Then
                訪問介護看護費区分 = "1.Ⅰ（１）"
            ElseIf .RadioButton22.Checked Then
                訪問介護看護費区分 = "2.Ⅰ（２）"
            ElseIf .RadioButton23.Checked Then
                訪問介護看護費区分 = "3.Ⅱ"
            End If

            ' The kind comes from the first checked radio in this order, so a special kind wins
            ' over the base radios; with nothing checked it stays 未定義.
            If .radioサービス種別_初期加算.Checked Then
                訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.初期加算
            ElseIf .radioサービス種別_通所利用減算.Checked Then
                訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.通所利用減算
            ElseIf .radioサービス種別_同一建物減算日割１.Checked Then
                訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１
            ElseIf .radioサービス種別_同一建物減算日割２.Checked Then
                訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２
            ElseIf .RadioButton6.Checked Then
                訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.定期巡回
            ElseIf .RadioButton16.Checked Then
                訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.随時対応
            ElseIf .RadioButton17.Checked Then
                訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.随時訪問
            End If
            ' When a 減算 or 初期加算 row is switched to a base kind, its サービス名称 is cleared, so
            ' Createサービス種類別スケジュール derives 施設区分 from the office default instead of the old row's
            ' name.
            If 訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.定期巡回 OrElse
                訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.随時対応 OrElse
                訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.随時訪問 Then
                If mData.スケジュールデータ.Is地域密着型_7X_減算独立行 OrElse mData.スケジュールデータ.Is地域密着型_7X_初期加算行 Then
                    mData.スケジュールデータ.サービス名称 = ""
                End If
            End If

            If .RadioButton1.Checked OrElse .RadioButton21.Checked Then
                is訪問看護サービスを行う = True
            End If

            '緊急時
            If mCtl_chk緊急時加算 IsNot Nothing Then
                ' Runs only when the user has just toggled chk緊急時訪問加算. Checking designates the own
                ' office when no office holds the addition and is undone when another office holds
                ' it; unchecking releases the designation only if the own office held it. Example:
                ' designated office A, own office B, the user checks the box: it is cleared again
                ' and A stays designated.
                If .chk緊急時訪問加算.Checked Then
                    If "" = is自社空を緊急時に指定 Then
                        is自社空を緊急時に指定 = 自社事業者空
                    Else
                        If is自社空を緊急時に指定 <> 自社事業者空 Then
                            .chk緊急時訪問加算.Checked = False
                        End If
                    End If
                Else
                    If is自社空を緊急時に指定 = 自社事業者空 Then
                        is自社空を緊急時に指定 = ""
                    End If
                End If
            End If
            ' 緊急時 counts only with an own office set; 訪問看護指定事業所 is what sets _s有無_緊急時訪問看護 further
            ' down.
            If .chk緊急時訪問加算.Checked And ("" <> (Me.mData.スケジュールデータ.FK_事業所)) Then
                訪問看護指定事業所 = Me.mData.スケジュールデータ.FK_事業所
            End If

            ' Same designation rule for 特別管理加算; mCtl_chk特別管理加算 is also set when rdo特別管理加算Ⅰ or Ⅱ
            ' changes, so a 区分 change runs this block too.
            If mCtl_chk特別管理加算 IsNot Nothing Then
                If .chk特別管理加算.Checked Then
                    If "" = is自社空を特別管理に指定 Then
                        is自社空を特別管理に指定 = 自社事業者空
                    Else
                        If is自社空を特別管理に指定 <> 自社事業者空 Then
                            .chk特別管理加算.Checked = False
                        End If
                    End If
                Else
                    If is自社空を特別管理に指定 = 自社事業者空 Then
                        is自社空を特別管理に指定 = ""
                    End If
                End If
            End If

            If .chk特別管理加算.Checked And ("" <> (Me.mData.スケジュールデータ.FK_事業所)) Then
                If .rdo特別管理加算Ⅰ.Checked Then
                    is自社空を上記以外に指定 = "2.Ⅰ"
                ElseIf .rdo特別管理加算Ⅱ.Checked Then
                    is自社空を上記以外に指定 = "3.Ⅱ"
                Else
                    is自社空を上記以外に指定 = ""
                End If
            End If

            ' Same designation rule for terminal care.
            If mCtl_chkターミナル IsNot Nothing Then
                If .chkターミナルケア.Checked Then

                    If "" = is自社空をターミナルに指定 Then
                        is自社空をターミナルに指定 = 自社事業者空
                    Else
                        If is自社空をターミナルに指定 <> 自社事業者空 Then
                            .chkターミナルケア.Checked = False
                        End If
                    End If
                Else
                    If is自社空をターミナルに指定 = 自社事業者空 Then
                        is自社空をターミナルに指定 = ""
                    End If
                End If
            End If

            ' Unchecking terminal care also clears the death date, so _s死亡日 is empty whenever
            ' _s有無_ターミナルケア is False.
            is看護情報を引き継ぎ_ターミナル = .chkターミナルケア.Checked
            If is看護情報を引き継ぎ_ターミナル Then

            Else
                .date死亡日._My日付 = Nothing

            End If
            sターミナル引き継ぎ日 = .date死亡日._My日付
            '市町村
            s市町村独自加算 = fc.ToInt(CType(.cmb市町村独自加算.SelectedItem, FCLib.cComboData).内部キー)

            総合マネジメント体制強化加算 = cVal.FromCheckBox_あり(.chk総合マネジメント体制強化加算)

            生活機能向上連携加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(.radio生活機能向上連携加算_なし, .radio生活機能向上連携加算_Ⅰ, .radio生活機能向上連携加算_Ⅱ)

            ' 資格者区分 is the combo's display text; with no selection it stays empty.
            If .cmb資格者区分.SelectedItem IsNot Nothing Then
                資格者区分 = CStr(.cmb資格者区分.SelectedItem)
            End If

            ' Only fee category 2 with nursing keeps 緊急時, 特別管理 and 資格者区分; category 1, category 3
            ' and category 2 without nursing reset them. In the kept case, clearing chk退院時共同指導加算
            ' also clears each occurrence box whose designation is the own office.
            If fc.ToInt(訪問介護看護費区分) = 1 OrElse
                (fc.ToInt(訪問介護看護費区分) = 2 AndAlso is訪問看護サービスを行う = False) OrElse
                fc.ToInt(訪問介護看護費区分) = 3 Then
                訪問看護指定事業所 = ""
                is自社空を上記以外に指定 = "1.なし"
                資格者区分 = ""
            Else
                If .chk退院時共同指導加算.Checked = False Then
                    If (bpc.FK_事業所 = bpc._s指定済み_退院時共同指導加算_FK_事業所_1回目) Then
                        .chk退院時共同指導加算_1回目.Checked = False
                    End If
                    If (bpc.FK_事業所 = bpc._s指定済み_退院時共同指導加算_FK_事業所_2回目) Then
                        .chk退院時共同指導加算_2回目.Checked = False
                    End If

                End If

            End If
        End With

        With bpc
            ' 初期加算 is never 日割. 日割_日数 is end minus start, plus 1 once a start is set: 11 to 20
            ' gives 20 - 11 + 1 = 10, and 1ヶ月 gives 0 - 0 = 0.
            .Is日割タイプ = is日割給付 AndAlso (訪問看護サービス種別 <> en.定期巡回随時訪問介護看護サービス種別.初期加算)
            .日割_サービス開始日付 = 日割開始日
            .日割_サービス終了日付 = 日割終了日
            .日割_日数 = 日割終了日 - 日割開始日
            If 日割開始日 > 0 Then
                .日割_日数 += 1
            End If

            ._s訪問介護看護費区分 = 訪問介護看護費区分
            ._sサービス種別 = 訪問看護サービス種別
            ._s有無_看護サービスあり = is訪問看護サービスを行う

            ._s資格者区分 = 資格者区分
            ._s市町村独自加算 = s市町村独自加算
            ._s有無_総合マネジメント体制強化加算 = 総合マネジメント体制強化加算
            ._s生活機能向上連携加算 = 生活機能向上連携加算

            ._s有無_緊急時訪問看護 = ("" <> 訪問看護指定事業所)
            ._s特別管理加算区分 = is自社空を上記以外に指定

            ._s指定済み_緊急時訪問加算_FK_事業所 = is自社空を緊急時に指定
            ._s指定済み_特別管理加算_FK_事業所 = is自社空を特別管理に指定
            ' The designated 区分 follows the checkbox only while no office or the own office holds
            ' 特別管理; another office's 区分 is left unchanged.
            If "" = is自社空を特別管理に指定 OrElse is自社空を特別管理に指定 = 自社事業者空 Then
                ._s指定済み_特別管理加算_区分 = is自社空を上記以外に指定
            End If
            ' An occurrence of 退院時共同指導加算 held by another office or service kind is left untouched.
            ' Otherwise a checked box designates the own office and service kind with the chosen
            ' date, and an unchecked box clears the designation to 0, empty and Nothing.
            If ("" <> .FK_事業所) Then
                If Me.クライアントForm.chk退院時共同指導加算_1回目.Checked Then
                    If ("" <> ._s指定済み_退院時共同指導加算_FK_事業所_1回目) _
                        AndAlso (.intサービス種類 <> ._s指定済み_退院時共同指導加算_サービス種類_1回目 _
                                OrElse (.FK_事業所 <> ._s指定済み_退院時共同指導加算_FK_事業所_1回目)) Then
                    Else
                        ._s指定済み_退院時共同指導加算_サービス種類_1回目 = Me.mData.スケジュールデータ.intサービス種類
                        ._s指定済み_退院時共同指導加算_FK_事業所_1回目 = .FK_事業所
                        ._s摘要_指導加算_指導日_1回目 = Me.クライアントForm.date退院時共同指導加算1回目_指導日._My日付
                    End If
                Else
                    If ("" <> ._s指定済み_退院時共同指導加算_FK_事業所_1回目) _
                        AndAlso (.intサービス種類 <> ._s指定済み_退院時共同指導加算_サービス種類_1回目 _
                                OrElse (.FK_事業所 <> ._s指定済み_退院時共同指導加算_FK_事業所_1回目)) Then
                    Else
                        ._s指定済み_退院時共同指導加算_サービス種類_1回目 = 0
                        ._s指定済み_退院時共同指導加算_FK_事業所_1回目 = ""
                        ._s摘要_指導加算_指導日_1回目 = Nothing
                    End If
                End If
                If Me.クライアントForm.chk退院時共同指導加算_2回目.Checked Then
                    If ("" <> ._s指定済み_退院時共同指導加算_FK_事業所_2回目) AndAlso (.intサービス種類 <> ._s指定済み_退院時共同指導加算_サービス種類_2回目 OrElse
                                (.FK_事業所 <> ._s指定済み_退院時共同指導加算_FK_事業所_2回目)) Then
                    Else
                        ._s指定済み_退院時共同指導加算_サービス種類_2回目 = Me.mData.スケジュールデータ.intサービス種類
                        ._s指定済み_退院時共同指導加算_FK_事業所_2回目 = .FK_事業所
                        ._s摘要_指導加算_指導日_2回目 = Me.クライアントForm.date退院時共同指導加算2回目_指導日._My日付
                    End If
                Else
                    If ("" <> ._s指定済み_退院時共同指導加算_FK_事業所_2回目) AndAlso _
                        (.intサービス種類 <> ._s指定済み_退院時共同指導加算_サービス種類_2回目 OrElse
                                (.FK_事業所 <> ._s指定済み_退院時共同指導加算_FK_事業所_2回目)) Then
                    Else
                        ._s指定済み_退院時共同指導加算_サービス種類_2回目 = 0
                        ._s指定済み_退院時共同指導加算_FK_事業所_2回目 = ""
                        ._s摘要_指導加算_指導日_2回目 = Nothing
                    End If
                End If
            End If

            ._s指定済み_ターミナルケア加算_FK_事業所 = is自社空をターミナルに指定
            ._s有無_ターミナルケア = is看護情報を引き継ぎ_ターミナル
            ._s死亡日 = sターミナル引き継ぎ日
            .サービスコード = サービスコード

            ' The enable state and the parent row are refreshed after the write, because both read
            ' the schedule's new kind and 日割 settings.
            Me.s_setコントロール有効_無効()
            Me.m減算行のとき親の本体行_スケジュール = Me.s_find減算行のとき登録済み親の本体行()
            Me.s_set減算行のときの親の本体行情報()

            Dim err_msg As String = ""
            ' Except for 初期加算, a 公費 change in the middle of the month is checked against the 日割
            ' choice; when that check fails the message is kept in ErrMsg and the schedule is not
            ' rebuilt.
            If Me.クライアントForm.radioサービス種別_初期加算.Checked = False Then
                If c吹き出し_画面_共通.f_Check公費月途中と月額サービス(Me.請求_利用者情報, bpc.Is日割タイプ, Me.mData.スケジュールデータ.intサービス種類, "", False) Then
                Else
                    err_msg = c吹き出し_画面_共通.f_Show公費が月途中と月額サービス_メッセージ(Me.請求_利用者情報)
                End If
            End If

            If err_msg <> "" Then
                bpc.ErrMsg = err_msg
                Call Me.s_setエラーステータス(err_msg)
            Else
                ' Is小規模多機能_期間_スケジュール is True only for 初期加算, and the rebuilt schedule then replaces
                ' mData.スケジュールデータ.
                bpc.Is小規模多機能_期間_スケジュール = en.定期巡回随時訪問介護看護サービス種別.初期加算 = 訪問看護サービス種別

                mData.スケジュールデータ = Me.クライアントForm_スケジュール再作成と単位数計算()

                ' For an own service office, each checked 退院時共同指導加算 occurrence designated to it
                ' must have a date, and terminal care that is visible and on must have a death
                ' date.
                If "" <> bpc.FK_事業所 AndAlso mCashManager.mJisyaJoho.Is自社_サービス提供事業所(bpc.intサービス種類, bpc.FK_事業所) Then
                    If Me.クライアントForm.chk退院時共同指導加算.Checked Then
                        If Me.クライアントForm.chk退院時共同指導加算_1回目.Checked Then
                            If (bpc._s指定済み_退院時共同指導加算_サービス種類_1回目 = bpc.intサービス種類) AndAlso _
                                (bpc._s指定済み_退院時共同指導加算_FK_事業所_1回目 = bpc.FK_事業所) Then
                                If mAdo.isNullDate(bpc._s摘要_指導加算_指導日_1回目) Then
                                    Me.s_setエラーステータス("退院時共同指導加算(１回目)の指導実施年月日を指定してください。")
                                End If
                            End If
                        End If
                        If Me.クライアントForm.chk退院時共同指導加算_2回目.Checked Then
                            If (bpc._s指定済み_退院時共同指導加算_サービス種類_2回目 = bpc.intサービス種類) AndAlso _
                                (bpc._s指定済み_退院時共同指導加算_FK_事業所_2回目 = bpc.FK_事業所) Then
                                If mAdo.isNullDate(bpc._s摘要_指導加算_指導日_2回目) Then
                                    Me.s_setエラーステータス("退院時共同指導加算(２回目)の指導実施年月日を指定してください。")
                                End If
                            End If
                        End If
                    End If
                    If Me.クライアントForm.chkターミナルケア.Visible AndAlso bpc._s有無_ターミナルケア Then
                        If mAdo.isNullDate(bpc._s死亡日) Then
                            Me.s_setエラーステータス("ターミナルケア加算の死亡日を指定してください。")
                        End If

                    End If
                End If

                ' A 減算 row needs a normal row (category 1, 2 or 3) of the same service and office,
                ' from the plan list or, on the 実績管理 tab, from the 実績 list; 初期加算 passes without
                ' it. A 同一建物減算日割 row is also refused when that normal row already has 同一建物居住減算, or
                ' when this row's own 同一建物居住減算 radio is 20人以上 or 50人以上.
                If "" <> bpc.FK_事業所 Then
                    If Me.クライアントForm.radioサービス種別_通所利用減算.Checked OrElse _
                        Me.クライアントForm.radioサービス種別_同一建物減算日割１.Checked OrElse _
                        Me.クライアントForm.radioサービス種別_同一建物減算日割２.Checked OrElse _
                        Me.クライアントForm.radioサービス種別_初期加算.Checked Then
                        If Me.クライアントForm.radioサービス種別_通所利用減算.Checked OrElse _
                            Me.クライアントForm.radioサービス種別_同一建物減算日割１.Checked OrElse _
                            Me.クライアントForm.radioサービス種別_同一建物減算日割２.Checked Then
                            Dim is通常全日 As Boolean = False
                            Dim is同一建物減算全日 As Boolean = False
                            Dim db定期 As List(Of c月間DB_データ)
                            db定期 = Me.請求_利用者情報.DB月間プラン_リスト
                            If (Run.MajorNo = en.タブボタン_番号.実績管理) Then
                                db定期 = Me.請求_利用者情報.DB月間実績_リスト
                            End If
                            ' The first row of the same service and office with category 1, 2 or 3
                            ' decides both flags; the loop stops there and later rows are not
                            ' read.
                            For Each db As c月間DB_データ In db定期
                                If mData.スケジュールデータ.intサービス種類 = db.Intサービス種類 _
                                    AndAlso bpc.FK_事業所 = db.FK_サービス事業所 Then
                                    If fc.ToInt(db.対象_76_訪問介護看護_訪問介護看護費区分) = 1 OrElse fc.ToInt(db.対象_76_訪問介護看護_訪問介護看護費区分) = 2 OrElse fc.ToInt(db.対象_76_訪問介護看護_訪問介護看護費区分) = 3 Then
                                        is通常全日 = True
                                        If Me.クライアントForm.radioサービス種別_同一建物減算日割１.Checked OrElse
                                            Me.クライアントForm.radioサービス種別_同一建物減算日割２.Checked Then
                                            If db.Is同一建物居住減算 Then
                                                is同一建物減算全日 = True
                                            End If
                                        End If
                                        Exit For
                                    End If
                                End If
                            Next

                            If is通常全日 = False Then
                                Me.s_setエラーステータス(String.Format("「{0}」をスケジュールする前に通常のスケジュールを作成してください。", IIf(Me.クライアントForm.radioサービス種別_同一建物減算日割１.Checked OrElse Me.クライアントForm.radioサービス種別_同一建物減算日割２.Checked, Me.クライアントForm.lbl同一建物減算日割.Text, Me.クライアントForm.radioサービス種別_通所利用減算.Text)))
                            Else
                                If Me.クライアントForm.radioサービス種別_同一建物減算日割１.Checked OrElse
                                    Me.クライアントForm.radioサービス種別_同一建物減算日割２.Checked Then
                                    If is同一建物減算全日 Then
                                        Me.s_setエラーステータス(String.Format("通常のスケジュールで{0}を算定済みです。", Me.クライアントForm.lbl同一建物減算.Text))
                                    Else
                                        If Me.画面_同一建物居住減算_20人以上.Checked OrElse
                                            Me.画面_同一建物居住減算_50人以上.Checked Then
                                            Me.s_setエラーステータス(String.Format("「{0}」を算定する場合は、{1}を「なし」にしてください。", Me.クライアントForm.lbl同一建物減算日割.Text, Me.クライアントForm.lbl同一建物減算.Text))
                                        End If
                                    End If

                                End If

                            End If
                        End If
                    Else
                        ' A base row needs a fee category and a base kind. 随時対応 needs nothing
                        ' more; 定期巡回 needs 通常サービス or RadioButton1, and 随時訪問 needs RadioButton20 or
                        ' RadioButton21. Without a fee category only the special kinds pass.
                        If Me.クライアントForm.RadioButton7.Checked OrElse
                            Me.クライアントForm.RadioButton22.Checked OrElse
                            Me.クライアントForm.RadioButton23.Checked Then
                            If Me.クライアントForm.RadioButton6.Checked OrElse
                                    Me.クライアントForm.RadioButton16.Checked OrElse
                                    Me.クライアントForm.RadioButton17.Checked Then
                                Dim 基本情報のどのサービス種別にチェックがあるか As RadioButton = Me.クライアントForm.RadioButton6
                                Dim 介護サービスDefaultsチェックmei As RadioButton = Me.クライアントForm.radioサービス種別_通常サービス

                                Dim 看護サービスDefaultsチェックmei As RadioButton = Me.クライアントForm.RadioButton1

                                If Me.クライアントForm.RadioButton16.Checked Then

                                Else
                                    If Me.クライアントForm.RadioButton17.Checked Then
                                        基本情報のどのサービス種別にチェックがあるか = Me.クライアントForm.RadioButton17
                                        介護サービスDefaultsチェックmei = Me.クライアントForm.RadioButton20
                                        看護サービスDefaultsチェックmei = Me.クライアントForm.RadioButton21
                                    End If
                                    If 介護サービスDefaultsチェックmei.Checked OrElse _
                                        看護サービスDefaultsチェックmei.Checked Then
                                    Else
                                        Me.s_setエラーステータス("「" & 基本情報のどのサービス種別にチェックがあるか.Text & "」の介護サービスか看護サービスを選択して下さい。")
                                    End If
                                End If

                            Else
                                Me.s_setエラーステータス("サービスの種類(定期巡回や随時訪問など)を選択して下さい。")
                            End If

                        Else
                            If Me.クライアントForm.radioサービス種別_通所利用減算.Checked OrElse _
                                Me.クライアントForm.radioサービス種別_同一建物減算日割１.Checked OrElse _
                                Me.クライアントForm.radioサービス種別_同一建物減算日割２.Checked OrElse _
                                Me.クライアントForm.radioサービス種別_初期加算.Checked Then
                                'OK
                            Else
                                Me.s_setエラーステータス("訪問介護看護費区分を選択して下さい。")

                            End If
                        End If
                    End If

                End If

                ' While no message is set, 同一建物居住減算 20人以上 or 50人以上 is refused when the same
                ' service and office already has a row whose 対象_7X_小規模多機能_サービス種別 is 6 or 7.
                If "" = Me.クライアントForm.lblMsg.Text Then
                    If Me.画面_同一建物居住減算_20人以上.Checked OrElse
                            Me.画面_同一建物居住減算_50人以上.Checked Then
                        Dim is対象月に小規模多機能あり As Boolean = False

                        Dim db定期 As List(Of c月間DB_データ)
                        db定期 = Me.請求_利用者情報.DB月間プラン_リスト
                        If (Run.MajorNo = en.タブボタン_番号.実績管理) Then
                            db定期 = Me.請求_利用者情報.DB月間実績_リスト
                        End If
                        For Each db As c月間DB_データ In db定期
                            If mData.スケジュールデータ.intサービス種類 = db.Intサービス種類 _
                                AndAlso bpc.FK_事業所 = db.FK_サービス事業所 Then
                                If fc.ToInt(db.対象_7X_小規模多機能_サービス種別) = 6 OrElse _
                                    fc.ToInt(db.対象_7X_小規模多機能_サービス種別) = 7 Then
                                    is対象月に小規模多機能あり = True
                                    Exit For

                                End If
                            End If
                        Next
                        If is対象月に小規模多機能あり Then
                            Me.s_setエラーステータス(String.Format("{0}を算定済みです。{1}は「なし」を選択してください。", Me.クライアントForm.lbl同一建物減算日割.Text, Me.クライアントForm.lbl同一建物減算.Text))
                        End If
                    End If
                End If

                ' Fee category 2 needs a non-empty 資格者区分 whenever its combo is enabled.
                If "" = Me.クライアントForm.lblMsg.Text Then
                    If 2 = fc.ToInt(訪問介護看護費区分) Then
                        '資格者区分
                        If Me.クライアントForm.cmb資格者区分.Enabled Then
                            If Me.クライアントForm.cmb資格者区分.SelectedItem Is Nothing OrElse _
                                ("" = CStr(Me.クライアントForm.cmb資格者区分.SelectedItem)) Then

                                Me.s_setエラーステータス("資格者区分を選択して下さい。")
                            End If
                        End If
                    End If
                End If
                ' Every selected day with a 要支援 care level sets the message again, so the day
                ' named is the last such day.
                If "" = Me.クライアントForm.lblMsg.Text Then
                    For i As Integer = 1 To 31
                        If Me.画面_dateカレンダー._My選択日リスト(i) Then
                            If (0 < InStr(Me.m要介護度リスト(i), "要支援")) Then
                                Me.s_setエラーステータス("「" & i & "日」は、要介護度が介護予防のためスケジュールできません。")

                            End If
                        End If
                    Next
                End If
                With Me.クライアントForm
                    ' A weekly balloon is refused when any type-76 row of kind 1, 2 or 3 carries a
                    ' 日割 start above 0.
                    If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
                        Dim is日割りスケジュールがある As Boolean = False
                        For Each db As c月間DB_データ In Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト
                            If db.Intサービス種類 = 76 Then
                                If fc.ToInt(db.対象_7X_小規模多機能_サービス種別) = 1 OrElse
                                    fc.ToInt(db.対象_7X_小規模多機能_サービス種別) = 2 OrElse
                                    fc.ToInt(db.対象_7X_小規模多機能_サービス種別) = 3 Then
                                    If db.対象_XX_日割開始日 > 0 Then
                                        is日割りスケジュールがある = True
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                        If is日割りスケジュールがある Then
                            Me.s_setエラーステータス("月間が「日割り」のときは、週間をスケジュールできません。")
                        End If
                    End If
                End With

                With Me.クライアントForm
                    If bpc IsNot Nothing Then
                        If ("" = .lblMsg.Text) Then
                            ' For 日割, the first selected day outside the period sets the message
                            ' and ends the scan.
                            If bpc.Is日割タイプ Then
                                For day As Integer = 1 To 31
                                    If (bpc.日割_サービス開始日付 <= day) AndAlso (day <= bpc.日割_サービス終了日付) Then
                                    Else
                                        If (.dateカレンダー._My選択日リスト(day)) Then
                                            Me.s_setエラーステータス("「" & day & "日」は日割期間外なので指定できません。")
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                            If ("" = Me.クライアントForm.lblMsg.Text) Then
                                ' For a monthly balloon where the fixed-fee to 日割 change is not
                                ' possible, the month-unit 日割 check runs with the 公費 mid-month day
                                ' and the month rows, leaving the fee category unchecked, and its
                                ' first message is shown.
                                If (Me.データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間) Then
                                Else
                                    If f_check月額報酬から日割への変更可能() Then
                                    Else
                                        Dim MsgList As List(Of String)
                                        MsgList = 請求_利用者情報._p予定または実績_月単位情報DBデータ.f_Check日割期間_月単位サービス(bpc.intサービス種類, Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト, Me.請求_利用者情報.保険証情報, c請求_公費情報.f_Get公費月途中_日付(Me.請求_利用者情報.公費リスト, Me.請求_利用者情報.請求年月_月初), c請求_月単位情報.enチェックオプション_月単位サービス.定期巡回_訪問介護看護費区分はチェックしない, bpc, False)
                                        If 0 < MsgList.Count Then
                                            Me.s_setエラーステータス(MsgList(0))
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                End With
            End If
        End With

        Me._EnableControlEvent()
        Return True
    End Function

    ''' <summary>
    ''' Shows the message, blanks the units and title and disables OK; the checks in
    ''' InvokeScreen2Data read lblMsg.Text to tell whether an error is already set.
    ''' </summary>
    Private Sub s_setエラーステータス(ByVal iMsg As String)
        With Me.クライアントForm

            .lblMsg.Text = iMsg
            .lbl単位数.Text = ""
            Me.タイトル_サービスコードと名称 = ""
            .picタイトル.Refresh()
            .btnOK.Enabled = False
        End With
    End Sub

    ''' <summary>
    ''' Caches the chosen office's settings for the billing month as returned by 西暦YM_Int, then,
    ''' once initial loading is over, aligns the addition checkboxes with that office and reseeds
    ''' the defaults from the month's rows. The final calls run in this order: nursing additions,
    ''' fee category, 日割 period (monthly only), other additions, 退院時共同指導加算, then the enable state.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護 = Me.mData.スケジュールデータ

        With bpc

            Dim 年月_YMD_関数でYYYYMMを作る As Integer = fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初)
            Me.m選択済み_FK_事業所 = jjV2.PK_サービス事業者

            Me.m施設区分 = jjV2.f_Get事象優先_事業所体制_施設区分(.intサービス種類, 年月_YMD_関数でYYYYMMを作る, Nothing)
            Me.m市町村独自加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_地域密着_市町村独自加算(.intサービス種類, 年月_YMD_関数でYYYYMMを作る)


            Me.m緊急時訪問看護加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_訪問看護_緊急時加算(.intサービス種類, 年月_YMD_関数でYYYYMMを作る)
            Me.m特別管理体制_デフォルト値 = jjV2.f_Get事象優先_事業所体制_訪問看護_特別管理加算(.intサービス種類, 年月_YMD_関数でYYYYMMを作る)

            Me.m特別管理加算区分_設定済み値 = ._s指定済み_特別管理加算_区分

            Me.事業所情報デフォルト値_施設区分 = jjV2.f_Get事象優先_事業所体制_施設区分(bpc.intサービス種類, 年月_YMD_関数でYYYYMMを作る, Nothing)
            Me.m総合マネジメント体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(bpc.intサービス種類, 年月_YMD_関数でYYYYMMを作る)

            With Me.クライアントForm
                If Me.mIsScreen2Dataの処理中 Then
                    Exit Sub
                End If

                Me._DisableControlEvent()

                ' When 緊急時 is checked and other schedules outside this time slot exist, a new
                ' office that is not the designated one loses the check; without such schedules
                ' the new office becomes the designated one. When unchecked, it is checked again
                ' if the new office is already designated.
                If .chk緊急時訪問加算.Checked Then
                    If c吹き出し_月間_13_訪問看護.f_Is同一時間帯以外のスケジュールあり(データ_週間or月間, Me.mData.スケジュールデータ, Me.請求_利用者情報.DB週間プラン_リスト, Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト, Me.画面_dateカレンダー._My選択日リスト) Then
                        If (jjV2.PK_サービス事業者 <> _
                                bpc._s指定済み_緊急時訪問加算_FK_事業所) Then
                            .chk緊急時訪問加算.Checked = False
                        End If
                    Else
                        bpc._s指定済み_緊急時訪問加算_FK_事業所 = jjV2.PK_サービス事業者
                    End If
                Else
                    If jjV2.PK_サービス事業者 = bpc._s指定済み_緊急時訪問加算_FK_事業所 Then
                        .chk緊急時訪問加算.Checked = True
                    End If
                End If

                ' Same rule for 特別管理加算, also clearing both 区分 radios when the check is dropped.
                If .chk特別管理加算.Checked Then
                    If c吹き出し_月間_13_訪問看護.f_Is同一時間帯以外のスケジュールあり(データ_週間or月間, Me.mData.スケジュールデータ, Me.請求_利用者情報.DB週間プラン_リスト, Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト, Me.画面_dateカレンダー._My選択日リスト) Then
                        If (jjV2.PK_サービス事業者 <> bpc._s指定済み_特別管理加算_FK_事業所) Then
                            .chk特別管理加算.Checked = False
                            .rdo特別管理加算Ⅰ.Checked = False
                            .rdo特別管理加算Ⅱ.Checked = False
                        End If
                    Else
                        bpc._s指定済み_特別管理加算_FK_事業所 = jjV2.PK_サービス事業者
                    End If
                Else
                    If jjV2.PK_サービス事業者 = bpc._s指定済み_特別管理加算_FK_事業所 Then
                        .chk特別管理加算.Checked = True

                    End If
                End If

                ' An office ターミナルケア体制 below 2 turns terminal care off and clears the death date.
                Dim ターミナルケア体制 As String = jjV2.f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(bpc.intサービス種類, 年月_YMD_関数でYYYYMMを作る)
                If 2 > fc.ToInt(ターミナルケア体制) Then
                    '体制加算がない場合

                    .chkターミナルケア.Checked = False
                    .date死亡日._My日付 = Nothing

                End If

                ' An office whose 緊急時 setting is not 2 cannot keep the check. The designation then
                ' follows the box: it is taken when empty or already this office, and released
                ' when this office held it but the box is off.
                If (2 <> fc.ToInt(Me.m緊急時訪問看護加算_デフォルト値)) Then
                    .chk緊急時訪問加算.Checked = False
                End If

                If .chk緊急時訪問加算.Checked Then
                    If ("" = bpc._s指定済み_緊急時訪問加算_FK_事業所 OrElse (bpc._s指定済み_緊急時訪問加算_FK_事業所 = jjV2.PK_サービス事業者)) Then
                        bpc._s指定済み_緊急時訪問加算_FK_事業所 = jjV2.PK_サービス事業者
                    Else
                        If ((jjV2.PK_サービス事業者 = bpc._s指定済み_緊急時訪問加算_FK_事業所)) Then

                            bpc._s指定済み_緊急時訪問加算_FK_事業所 = ""
                        End If
                    End If
                Else
                    If (jjV2.PK_サービス事業者 = bpc._s指定済み_緊急時訪問加算_FK_事業所) Then
                        bpc._s指定済み_緊急時訪問加算_FK_事業所 = ""
                    End If
                End If

                ' Events are turned back on here, before the 特別管理 adjustments and the default
                ' helpers run.
                Me._EnableControlEvent()

                ' 特別管理 is dropped when the office 体制 is below 2; then the designation is taken or
                ' released as for 緊急時, and the designated 区分 is cleared on release.
                If (2 > fc.ToInt(Me.m特別管理体制_デフォルト値)) Then
                    .chk特別管理加算.Checked = False
                End If
                If .chk特別管理加算.Checked Then
                    If ("" = bpc._s指定済み_特別管理加算_FK_事業所 OrElse (bpc._s指定済み_特別管理加算_FK_事業所 = jjV2.PK_サービス事業者)) Then
                        bpc._s指定済み_特別管理加算_FK_事業所 = jjV2.PK_サービス事業者
                    Else
                        If ((jjV2.PK_サービス事業者 = bpc._s指定済み_特別管理加算_FK_事業所)) Then

                            bpc._s指定済み_特別管理加算_FK_事業所 = ""
                            bpc._s指定済み_特別管理加算_区分 = ""
                        End If
                    End If
                Else
                    If (jjV2.PK_サービス事業者 = bpc._s指定済み_特別管理加算_FK_事業所) Then
                        bpc._s指定済み_特別管理加算_FK_事業所 = ""
                        bpc._s指定済み_特別管理加算_区分 = ""
                    End If
                End If

                Me.s_set看護系加算のデフォルト設定()
                Me.s_set既存のスケジュールから訪問介護看護費区分のデフォルト設定(jjV2.PK_サービス事業者)
                If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.月間 Then
                    Me.s_set日割期間のデフォルト設定()

                End If
                Me.s_set既存のスケジュールから加算などのデフォルト設定()


                Me.s_set退院時共同指導加算_デフォルト値()

                Me.s_setコントロール有効_無効()
                Me.s_set日割期間のツールチップ()

            End With
        End With
    End Sub

    ''' <summary>
    ''' Handles the two 給付単位 radios; only the newly checked one acts, so a switch between them runs
    ''' one pass instead of two.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rdo組織なし As RadioButton = CType(sender, RadioButton)
        If rdo組織なし.Checked = False Then
            Exit Sub
        End If
        If Me.IsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
            m事業所リスト.RefreshJigyosyoList()
        End If
    End Sub

    ''' <summary>
    ''' Shared handler for nearly every input. The mCtl_ fields are cleared first and set only for
    ''' the addition just toggled, so InvokeScreen2Data settles the designation of that one alone;
    ''' they are cleared again after the pass. A once-per-month addition refused here is unchecked
    ''' and the handler leaves before any pass.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.IsScreen2Dataの処理中 Then
            Exit Sub
        End If

        Me.mCtl_chk緊急時加算 = Nothing
        Me.mCtl_chk特別管理加算 = Nothing
        Me.mCtl_chk退院時共同 = Nothing
        Me.mCtl_chkターミナル = Nothing
        With Me.クライアントForm
            ' Categories 1 and 3 (RadioButton7 and RadioButton23) have no nursing variants, so the
            ' care variant of the chosen base kind is checked with events off.
            If (.RadioButton7.Checked OrElse .RadioButton23.Checked) Then
                Me._DisableControlEvent()

                If .RadioButton6.Checked Then
                    .radioサービス種別_通常サービス.Checked = True
                ElseIf .RadioButton17.Checked Then
                    .RadioButton20.Checked = True
                End If

                Me._EnableControlEvent()
            End If

            ' A newly chosen fee category may differ from the one on existing rows;
            ' s_warning訪問介護看護費区分メッセージ tells the user that every row will follow it.
            If (sender Is .RadioButton7 AndAlso .RadioButton7.Checked) OrElse _
                (sender Is .RadioButton22 AndAlso .RadioButton22.Checked) OrElse _
                (sender Is .RadioButton23 AndAlso .RadioButton23.Checked) Then
                Me.s_warning訪問介護看護費区分メッセージ()
            End If

            ' Choosing a nursing variant while 資格者区分 has no real entry selects index 1.
            If (sender Is .RadioButton1 AndAlso .RadioButton1.Checked) OrElse _
                (sender Is .RadioButton21 AndAlso .RadioButton21.Checked) Then
                If .cmb資格者区分.SelectedIndex <= 0 Then
                    Me._DisableControlEvent()
                    .cmb資格者区分.SelectedIndex = 1
                    Me._EnableControlEvent()
                End If
            End If


            If TypeOf sender Is CheckBox Then
                Dim chk As CheckBox = CType(sender, CheckBox)

                Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護 = mData.スケジュールデータ
                Dim 緊急時訪問看護加算_FK_事業所 As String = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ._p緊急時訪問看護加算_FK_事業所(bpc.intサービス種類)

                ' 緊急時訪問加算 may be held by one office per month: when the month data names another
                ' office, the user is told which one and the check is undone. A check while the
                ' office setting does not start with 2 gives a warning.
                If chk Is .chk緊急時訪問加算 Then
                    If .chk緊急時訪問加算.Checked Then
                        If Not (緊急時訪問看護加算_FK_事業所 = "" OrElse (緊急時訪問看護加算_FK_事業所 = bpc.FK_事業所)) Then
                            Dim jjv2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(緊急時訪問看護加算_FK_事業所)
                            MsgBox("緊急時訪問加算は、同一月内で１ヵ所しか指定できません。" & vbCr & "(指定済み事業所【" & jjv2.GetKobetuMeisyo(fc.ToInt(bpc.サービス種類)) & "】)")
                            .chk緊急時訪問加算.Checked = False
                            Exit Sub
                        End If
                    End If

                    If (chk Is .chk緊急時訪問加算) AndAlso .chk緊急時訪問加算.Checked AndAlso "2" <> Mid(Me.m緊急時訪問看護加算_デフォルト値, 1, 1) Then
                        If ("" <> Me.mData.スケジュールデータ.FK_事業所) Then
                            Me.ShowMsg("事業所情報の「緊急時訪問看護加算(" & Me.m緊急時訪問看護加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If

                    End If
                    If chk Is .chk緊急時訪問加算 Then
                        Me.mCtl_chk緊急時加算 = chk
                    End If
                End If

                Dim 特別管理加算_FK_事業所 As String = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ._p特別管理加算_FK_事業所(bpc.intサービス種類)

                ' 特別管理加算 follows the same one-office rule. With the office 体制 at 1 the user is
                ' warned; either way the 区分 radios become usable, and when the own office holds
                ' the designation the saved 区分 restores radio Ⅰ for 2 or Ⅱ for 3. Unchecking
                ' clears and disables both radios.
                If chk Is .chk特別管理加算 Then
                    If (.chk特別管理加算.Checked) Then
                        If Not (特別管理加算_FK_事業所 = "" OrElse (特別管理加算_FK_事業所 = bpc.FK_事業所)) Then
                            Dim jjv2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(特別管理加算_FK_事業所)
                            MsgBox("特別管理加算は、同一月内で１ヵ所しか指定できません。" & vbCr & "(指定済み事業所【" & jjv2.GetKobetuMeisyo(fc.ToInt(bpc.サービス種類)) & "】)")
                            .chk特別管理加算.Checked = False
                            Exit Sub
                        End If

                        If 1 = fc.ToInt(Me.m特別管理体制_デフォルト値) Then
                            If ("" <> Me.mData.スケジュールデータ.FK_事業所) Then
                                Me.ShowMsg("事業所情報の「特別管理体制(" & Me.m特別管理体制_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)

                            End If
                            .rdo特別管理加算Ⅰ.Enabled = True
                            .rdo特別管理加算Ⅱ.Enabled = True
                        Else
                            .rdo特別管理加算Ⅰ.Enabled = True
                            .rdo特別管理加算Ⅱ.Enabled = True
                            If ("" <> bpc._s指定済み_特別管理加算_FK_事業所 AndAlso (bpc._s指定済み_特別管理加算_FK_事業所 = bpc.FK_事業所)) Then
                                If fc.ToInt(Me.m特別管理加算区分_設定済み値) = 2 Then
                                    .rdo特別管理加算Ⅰ.Checked = True
                                ElseIf (fc.ToInt(Me.m特別管理加算区分_設定済み値) = 3) Then
                                    .rdo特別管理加算Ⅱ.Checked = True
                                End If
                            End If
                        End If
                    Else
                        .rdo特別管理加算Ⅰ.Checked = False
                        .rdo特別管理加算Ⅰ.Enabled = False
                        .rdo特別管理加算Ⅱ.Checked = False
                        .rdo特別管理加算Ⅱ.Enabled = False
                    End If
                    If chk Is .chk特別管理加算 Then
                        Me.mCtl_chk特別管理加算 = chk
                    End If
                End If

                If chk Is .chk退院時共同指導加算 Then
                    Me.mCtl_chk退院時共同 = chk
                End If

                ' Terminal care also allows one office, checked against the month data the same
                ' way.
                Dim ターミナルケア加算_FK_事業所 As String = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ._pターミナルケア加算_FK_事業所(bpc.intサービス種類)

                If (chk Is .chkターミナルケア AndAlso .chkターミナルケア.Checked) Then
                    If Not (ターミナルケア加算_FK_事業所 = "" OrElse (ターミナルケア加算_FK_事業所 = bpc.FK_事業所)) Then
                        Dim jjv2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(ターミナルケア加算_FK_事業所)
                        MsgBox("ターミナルケア加算は、１ヵ所しか指定できません。" & vbCr & "(指定済み事業所【" & jjv2.GetKobetuMeisyo(fc.ToInt(bpc.サービス種類)) & "】)")
                        .chkターミナルケア.Checked = False
                        Exit Sub
                    End If
                End If
                If chk Is .chkターミナルケア Then
                    Me.mCtl_chkターミナル = chk
                End If
            End If

            ' A change of the 特別管理 区分 radios counts as a 特別管理 toggle for InvokeScreen2Data.
            If TypeOf sender Is RadioButton Then
                Dim rd As RadioButton = CType(sender, RadioButton)
                If rd Is .rdo特別管理加算Ⅰ OrElse rd Is .rdo特別管理加算Ⅱ Then
                    Me.mCtl_chk特別管理加算 = rd
                End If
            End If

            ' Warns when a 市町村独自加算 index above 1 is chosen while the office setting is 1 or less,
            ' and only when an office is chosen.
            If (sender Is .cmb市町村独自加算) AndAlso
                (1 < .cmb市町村独自加算.SelectedIndex) AndAlso 1 >= fc.ToInt(Me.m市町村独自加算_デフォルト値) Then
                If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    Me.ShowMsg("事業所情報の「市町村独自加算(" & Me.m市町村独自加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                End If
            End If

            ' Warns when 総合マネジメント体制強化加算 is checked while the office setting is なし.
            If (sender Is .chk総合マネジメント体制強化加算) AndAlso .chk総合マネジメント体制強化加算.Checked AndAlso cVal.Isなし(Me.m総合マネジメント体制強化加算_デフォルト値) Then
                If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    Me.ShowMsg("事業所情報の「" & .chk総合マネジメント体制強化加算.Text & "(" & Me.m総合マネジメント体制強化加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                End If
            End If

            ' A new fee category with no 日割 period chosen yet gets the default period.
            If (sender Is .RadioButton7 AndAlso .RadioButton7.Checked) OrElse _
                (sender Is .RadioButton22 AndAlso .RadioButton22.Checked) OrElse _
                (sender Is .RadioButton23 AndAlso .RadioButton23.Checked) Then
                '訪問介護看護チェック変更時 かつ   日割ならば　初期表示
                If .cmb日割_開始日.SelectedIndex <= 0 AndAlso .cmb日割_終了日.SelectedIndex <= 0 Then
                    Me.s_set日割期間のデフォルト設定()
                End If
            End If

        End With

        ' An unchecked radio is the partner of the one just checked, so it skips the pass.
        If TypeOf sender Is RadioButton AndAlso Not CType(sender, RadioButton).Checked Then
        Else
            Me.InvokeScreen2Data()
        End If

        Me.mCtl_chk緊急時加算 = Nothing
        Me.mCtl_chk特別管理加算 = Nothing
        Me.mCtl_chk退院時共同 = Nothing
        Me.mCtl_chkターミナル = Nothing

        With Me.クライアントForm


            ' 給付単位 and 日割 combo changes rebuild the calendar day lists; any other sender only
            ' clears mIsカレンダーClick.
            If (
                (sender Is .radio給付単位_１ヶ月) OrElse _
                (sender Is .radio給付単位_日割り) OrElse _
                (sender Is .cmb日割_開始日) OrElse _
                (sender Is .cmb日割_終了日)) Then
                mIsカレンダーClick = True
                Me.s_renewカレンダー選択日()
            Else
                mIsカレンダーClick = False
            End If

            ' The office list is refreshed except when one of the date fields was edited.
            If (sender Is .date退院時共同指導加算1回目_指導日) OrElse _
                (sender Is .date死亡日) OrElse _
                (sender Is .date退院時共同指導加算2回目_指導日) Then
            Else
                m事業所リスト.RefreshJigyosyoList()
            End If

        End With


    End Sub
    ''' <summary>
    ''' Attaches the form controls: the 給付単位 radios go to クライアントForm_RadioButton_Changed, and nearly
    ''' all other inputs, including time fields, combos, checkboxes and date fields, go to
    ''' クライアントForm_Value_Changed.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With Me.クライアントForm
            AddHandler .radio給付単位_１ヶ月.CheckedChanged, AddressOf Me.クライアントForm_RadioButton_Changed
            AddHandler .radio給付単位_日割り.CheckedChanged, AddressOf Me.クライアントForm_RadioButton_Changed


            AddHandler .RadioButton7.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .RadioButton22.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .RadioButton23.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .time開始時間.TextChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .time終了時間.TextChanged, AddressOf Me.クライアントForm_Value_Changed


            AddHandler .cmb日割_開始日.SelectedIndexChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .cmb日割_終了日.SelectedIndexChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .CheckBox1.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .cmb市町村独自加算.SelectedIndexChanged, AddressOf Me.クライアントForm_Value_Changed


            AddHandler .RadioButton6.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .RadioButton16.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .RadioButton17.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed


            AddHandler .radioサービス種別_通常サービス.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .RadioButton1.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .RadioButton20.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .RadioButton21.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .radioサービス種別_通所利用減算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radioサービス種別_同一建物減算日割１.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radioサービス種別_同一建物減算日割２.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radioサービス種別_初期加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .cmb資格者区分.SelectedIndexChanged, AddressOf Me.クライアントForm_Value_Changed


            AddHandler .chk緊急時訪問加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .chk特別管理加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .rdo特別管理加算Ⅰ.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .rdo特別管理加算Ⅱ.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .chkターミナルケア.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .date死亡日._MyTextChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .chk退院時共同指導加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .chk退院時共同指導加算_1回目.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .chk退院時共同指導加算_2回目.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .date退院時共同指導加算1回目_指導日._MyTextChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .date退院時共同指導加算2回目_指導日._MyTextChanged, AddressOf Me.クライアントForm_Value_Changed
            ' Moving the mouse over chk退院時共同指導加算 gives it focus.
            AddHandler .chk退院時共同指導加算.MouseMove, AddressOf Me.chk退院時共同指導加算_MouseMove

            AddHandler .btn介護保険情報.Click, AddressOf Me.クライアントForm_btn介護保険情報Click
            AddHandler .chk総合マネジメント体制強化加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .radio生活機能向上連携加算_なし.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radio生活機能向上連携加算_Ⅰ.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radio生活機能向上連携加算_Ⅱ.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

        End With
    End Sub

    ''' <summary>
    ''' Time text changes run the base handler first, then a pass unless one is already running.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If Me.IsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the calendar's two day lists, only while mIsカレンダーClick is set. The second list,
    ''' _My無効日付リスト, is True for every day of the month when not 日割; for 日割 it is True inside the
    ''' period on days that are not 要支援 (or when there is no insurance data), and elsewhere copies
    ''' the calendar selection. Example: period 11-20 with no 要支援: days 11-20 are True and the
    ''' others follow the selection.
    ''' </summary>
    Private Sub s_renewカレンダー選択日()
        If Me.mIsカレンダーClick = False Then
            Exit Sub
        End If

        Array.Copy(Me.クライアントForm.dateカレンダー._My選択日リスト, Me.m提供票日付リスト, Me.クライアントForm.dateカレンダー._My選択日リスト.Length)
        Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護 = CType(Me.mData.スケジュールデータ, c月間スケジュール76_定期巡回随時訪問介護看護)

        Dim 実提供票日付リスト(31) As Boolean
        With Me.請求_利用者情報._p予定または実績_月単位情報DBデータ
            Dim 日割開始日 As Integer
            Dim 日割終了日 As Integer
            ' A 日割 start of 0 covers the whole month: start 0 and end at the month's last day.
            If bpc.Is日割タイプ Then
                日割開始日 = bpc.日割_サービス開始日付
                日割終了日 = fc.d日付関係.日付D_Int(Me.請求_利用者情報.請求年月_月末)
                If 0 < bpc.日割_サービス開始日付 Then
                    日割開始日 = bpc.日割_サービス開始日付
                    日割終了日 = bpc.日割_サービス終了日付
                End If
                Dim day As Integer
                For day = 1 To fc.d日付関係.日付D_Int(Me.請求_利用者情報.請求年月_月末)
                    If (day < 日割開始日) OrElse _
                            (日割終了日 < day) Then
                    Else
                        If (Me.請求_利用者情報.保険証情報 Is Nothing OrElse _
                            (0 >= InStr(Me.請求_利用者情報.保険証情報.要介護リスト(day), "要支援"))) Then
                            実提供票日付リスト(day) = True
                            Continue For
                        End If
                    End If
                    実提供票日付リスト(day) = Me.クライアントForm.dateカレンダー._My選択日リスト(day)
                Next

            Else
                For day As Integer = 1 To fc.d日付関係.日付D_Int(Me.請求_利用者情報.請求年月_月末)
                    実提供票日付リスト(day) = True
                Next
            End If

            ' Both lists are reassigned once, at the first day whose value differs or when a list
            ' is Nothing; when nothing differs the calendar is not touched.
            Dim day2 As Integer
            For day2 = 1 To 31

                If Me.クライアントForm.dateカレンダー._My無効日付リスト Is Nothing OrElse _
                    Me.クライアントForm.dateカレンダー._My無効日付リスト(day2) <> 実提供票日付リスト(day2) _
                    OrElse Me.クライアントForm.dateカレンダー._My選択日リスト Is Nothing _
                    OrElse Me.クライアントForm.dateカレンダー._My選択日リスト(day2) <> Me.m提供票日付リスト(day2) Then
                Else
                    Continue For
                End If
                Me.クライアントForm.dateカレンダー._My無効日付リスト = 実提供票日付リスト

                Me.クライアントForm.dateカレンダー._Myデフォルト年月 = Me.請求_利用者情報.請求年月_月初
                Me.クライアントForm.dateカレンダー._My選択日リスト = Me.m提供票日付リスト
                Exit For
            Next
        End With

    End Sub

    ''' <summary>
    ''' The clicked selection is copied first so the pass and s_renewカレンダー選択日 see it; the flag stays
    ''' raised only for the length of this click.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As Date, _
                                    ByVal dayList() As Boolean)
        mIsカレンダーClick = True
        Array.Copy(dayList, Me.m提供票日付リスト, dayList.Length)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)

        If Me.IsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
        End If
        mIsカレンダーClick = False
    End Sub

    ''' <summary>
    ''' Monthly only: each occurrence with a designated service kind and office is checked with its
    ''' stored date, and the parent box is checked when either occurrence is. The tooltip is
    ''' refreshed in weekly mode too.
    ''' </summary>
    Private Sub s_set退院時共同指導加算_デフォルト値()

        Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護
        bpc = Me.mData.スケジュールデータ

        With Me.クライアントForm
            If (データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間) Then
            Else

                Me._DisableControlEvent()

                If 0 < bpc._s指定済み_退院時共同指導加算_サービス種類_1回目 AndAlso ("" <> bpc._s指定済み_退院時共同指導加算_FK_事業所_1回目) Then
                    .chk退院時共同指導加算_1回目.Checked = True
                    .date退院時共同指導加算1回目_指導日._My日付 = bpc._s摘要_指導加算_指導日_1回目
                End If
                If 0 < bpc._s指定済み_退院時共同指導加算_サービス種類_2回目 AndAlso ("" <> bpc._s指定済み_退院時共同指導加算_FK_事業所_2回目) Then
                    .chk退院時共同指導加算_2回目.Checked = True
                    .date退院時共同指導加算2回目_指導日._My日付 = bpc._s摘要_指導加算_指導日_2回目
                End If
                If .chk退院時共同指導加算_1回目.Checked OrElse _
                    .chk退院時共同指導加算_2回目.Checked Then
                    .chk退院時共同指導加算.Checked = True
                End If

                Me._EnableControlEvent()
            End If
            Me.s_set退院時共同指導加算_ツールチップ()

        End With

    End Sub


    ''' <summary>
    ''' Tooltip of chk退院時共同指導加算, one line per occurrence: 指定なし when no office is set; otherwise 自社
    ''' or 他社 (the office equals the own-office value from get_認証適用後のサービス種類別自社FK_事業所List for that
    ''' service kind), the office name and the numbered service-kind name.
    ''' </summary>
    Private Sub s_set退院時共同指導加算_ツールチップ()

        Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護
        bpc = Me.mData.スケジュールデータ
        Dim 退院時共同指導加算_tooltip_string As String
        Dim is退院時共同指導加算_tooltip_サービス種類 As Integer
        Dim is退院時共同指導加算_tooltip_FK_事業所 As String

        With Me.クライアントForm
            退院時共同指導加算_tooltip_string = ""

            is退院時共同指導加算_tooltip_サービス種類 = bpc._s指定済み_退院時共同指導加算_サービス種類_1回目
            is退院時共同指導加算_tooltip_FK_事業所 = bpc._s指定済み_退院時共同指導加算_FK_事業所_1回目
            退院時共同指導加算_tooltip_string = 退院時共同指導加算_tooltip_string & "《１回目》"
            If (is退院時共同指導加算_tooltip_FK_事業所 = "") Then
                退院時共同指導加算_tooltip_string = 退院時共同指導加算_tooltip_string & "- 指定なし -"
            Else
                退院時共同指導加算_tooltip_string = 退院時共同指導加算_tooltip_string & _
                    IIf(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(is退院時共同指導加算_tooltip_サービス種類) = is退院時共同指導加算_tooltip_FK_事業所, "●自社●", "○他社○")
                退院時共同指導加算_tooltip_string = 退院時共同指導加算_tooltip_string & " " & mCashManager.Get_サービス事業所情報_PK_Key(is退院時共同指導加算_tooltip_FK_事業所).GetKobetuMeisyo(is退院時共同指導加算_tooltip_サービス種類)
                退院時共同指導加算_tooltip_string = 退院時共同指導加算_tooltip_string & " 【" & c請求_基本.Getサービス種類名称(is退院時共同指導加算_tooltip_サービス種類, en.Getサービス種類名称_オプション.番号つき, False) & "】"
            End If
            退院時共同指導加算_tooltip_string = 退院時共同指導加算_tooltip_string & vbCrLf

            is退院時共同指導加算_tooltip_サービス種類 = bpc._s指定済み_退院時共同指導加算_サービス種類_2回目
            is退院時共同指導加算_tooltip_FK_事業所 = bpc._s指定済み_退院時共同指導加算_FK_事業所_2回目
            退院時共同指導加算_tooltip_string = 退院時共同指導加算_tooltip_string & "《２回目》"
            If (is退院時共同指導加算_tooltip_FK_事業所 = "") Then
                退院時共同指導加算_tooltip_string = 退院時共同指導加算_tooltip_string & "- 指定なし -"
            Else
                退院時共同指導加算_tooltip_string = 退院時共同指導加算_tooltip_string & _
                    IIf(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(is退院時共同指導加算_tooltip_サービス種類) = is退院時共同指導加算_tooltip_FK_事業所, "●自社●", "○他社○")
                退院時共同指導加算_tooltip_string = 退院時共同指導加算_tooltip_string & " " & mCashManager.Get_サービス事業所情報_PK_Key(is退院時共同指導加算_tooltip_FK_事業所).GetKobetuMeisyo(is退院時共同指導加算_tooltip_サービス種類)
                退院時共同指導加算_tooltip_string = 退院時共同指導加算_tooltip_string & " 【" & c請求_基本.Getサービス種類名称(is退院時共同指導加算_tooltip_サービス種類, en.Getサービス種類名称_オプション.番号つき, False) & "】"
            End If
            .ToolTip1.SetToolTip(.chk退院時共同指導加算, 退院時共同指導加算_tooltip_string)
        End With
    End Sub


    ''' <summary>
    ''' Recomputes Enabled and Visible across the form from the current radios, the office 施設区分, the
    ''' tab, the monthly or weekly mode and whether the balloon is new. It also looks up the 減算
    ''' parent and rebuilds the calendar lists, so it can change control values as well.
    ''' </summary>
    Private Sub s_setコントロール有効_無効()

        With Me.クライアントForm

            Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護 = CType(Me.mData.スケジュールデータ, c月間スケジュール76_定期巡回随時訪問介護看護)

            '施設区分
            If ("" <> bpc.FK_事業所) Then
                ' With an office chosen: 施設区分 1 allows all three fee categories, 2 allows only
                ' RadioButton23, and any other value disables their container.
                If (1 = fc.ToInt(事業所情報デフォルト値_施設区分)) Then
                    .RadioButton7.Enabled = True
                    .RadioButton22.Enabled = True
                    .RadioButton23.Enabled = True
                ElseIf (2 = fc.ToInt(事業所情報デフォルト値_施設区分)) Then

                    .RadioButton7.Enabled = False
                    .RadioButton22.Enabled = False
                    .RadioButton23.Enabled = True
                Else
                    .RadioButton7.Parent.Enabled = False
                End If
            End If

            If (.RadioButton22.Enabled) AndAlso .RadioButton22.Checked Then
                .GroupBox3.Enabled = True

            Else
                .GroupBox3.Enabled = False

            End If
            .RadioButton1.Enabled = .RadioButton22.Checked
            .RadioButton21.Enabled = .RadioButton22.Checked

            ' These two flags hold whether 初期加算 or a 減算 kind is checked; either one hides and
            ' disables the time fields and disables the 生活機能向上連携加算 panel.
            Dim isNot初期加算行 As Boolean = .radioサービス種別_初期加算.Checked
            Dim isNot減算 As Boolean = .radioサービス種別_通所利用減算.Checked OrElse .radioサービス種別_同一建物減算日割１.Checked OrElse .radioサービス種別_同一建物減算日割２.Checked

            .lbl提供期間.Visible = Not (isNot初期加算行 OrElse isNot減算)
            .time開始時間.Visible = Not (isNot初期加算行 OrElse isNot減算)
            .time終了時間.Visible = Not (isNot初期加算行 OrElse isNot減算)
            .lblFrom.Visible = Not (isNot初期加算行 OrElse isNot減算)
            .lblDuration.Visible = Not (isNot初期加算行 OrElse isNot減算)


            .time開始時間.Enabled = Not (isNot初期加算行 OrElse isNot減算)
            .time終了時間.Enabled = Not (isNot初期加算行 OrElse isNot減算)
            .pnl生活機能向上連携加算.Enabled = Not (isNot初期加算行 OrElse isNot減算)

            Dim is一体型 As Boolean = False
            is一体型 = .RadioButton22.Checked

            .radioサービス種別_通常サービス.Enabled = .RadioButton6.Checked


            .RadioButton1.Enabled = (is一体型 AndAlso (.RadioButton6.Checked))
            ' The 随時 radios are usable only on the 実績管理 tab and when not locked; RadioButton20
            ' also needs 随時訪問, and RadioButton21 needs 随時訪問 and 一体型.
            .RadioButton16.Enabled = Not (Me.mIsサービス種別のロック OrElse (Run.MajorNo <> en.タブボタン_番号.実績管理))
            .RadioButton17.Enabled = Not (Me.mIsサービス種別のロック OrElse (Run.MajorNo <> en.タブボタン_番号.実績管理))
            .RadioButton20.Enabled = Not (Me.mIsサービス種別のロック OrElse (Run.MajorNo <> en.タブボタン_番号.実績管理) OrElse (.RadioButton17.Checked = False))
            .RadioButton21.Enabled = Not (Me.mIsサービス種別のロック OrElse (Run.MajorNo <> en.タブボタン_番号.実績管理) OrElse (is一体型 = False OrElse (.RadioButton17.Checked = False)))

            ' 初期加算 and 同一建物減算日割 rows can be made only in the monthly balloon.
            .radioサービス種別_初期加算.Enabled = Not (Me.mIsサービス種別のロック OrElse (Me.データ_週間or月間 <> FCLib.en.吹き出し_週間or月間.月間))

            Dim is同一建物減算 As Boolean
            is同一建物減算 = Not (Me.mIsサービス種別のロック OrElse Me.データ_週間or月間 <> FCLib.en.吹き出し_週間or月間.月間)
            .radioサービス種別_同一建物減算日割１.Enabled = is同一建物減算
            .radioサービス種別_同一建物減算日割２.Enabled = is同一建物減算
            .lbl同一建物減算日割.Enabled = is同一建物減算


            '退院時共同　指導加算
            Dim is退院時共同指導加算_1回目可能 As Boolean = False 'ID425
            Dim is退院時共同指導加算_2回目可能 As Boolean = False 'ID425

            ' An occurrence is available when the month data names no office for it, or names this
            ' very service kind and office, and the schedule has an office.
            If ("" = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_FK_事業所_1回目) OrElse
                ((bpc.intサービス種類 = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_サービス種類_1回目) AndAlso
                    (bpc.FK_事業所 = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_FK_事業所_1回目)) Then
                If ("" <> bpc.FK_事業所) Then
                    is退院時共同指導加算_1回目可能 = True
                End If
            End If

            If ("" = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_FK_事業所_2回目) OrElse _
                ((bpc.intサービス種類 = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_サービス種類_2回目) AndAlso _
                    (bpc.FK_事業所 = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_FK_事業所_2回目)) Then
                If ("" <> bpc.FK_事業所) Then
                    is退院時共同指導加算_2回目可能 = True
                End If
            End If

            '週間の場合には、月間プランで選択不可

            .chk退院時共同指導加算.Enabled = (データ_週間or月間 = FCLib.en.吹き出し_週間or月間.月間)
            .Label16.Enabled = (データ_週間or月間 = FCLib.en.吹き出し_週間or月間.月間)
            .date退院時共同指導加算1回目_指導日.Parent.Enabled = (データ_週間or月間 = FCLib.en.吹き出し_週間or月間.月間)
            ' An occurrence box needs the parent box checked and the occurrence available, and its
            ' date also needs its own box; the parent box and the date panel are usable only in
            ' the monthly balloon.
            .chk退院時共同指導加算_1回目.Enabled = .chk退院時共同指導加算.Checked AndAlso is退院時共同指導加算_1回目可能
            .chk退院時共同指導加算_2回目.Enabled = .chk退院時共同指導加算.Checked AndAlso is退院時共同指導加算_2回目可能
            .date退院時共同指導加算1回目_指導日.Enabled = .chk退院時共同指導加算.Checked AndAlso .chk退院時共同指導加算_1回目.Checked AndAlso is退院時共同指導加算_1回目可能
            .date退院時共同指導加算2回目_指導日.Enabled = .chk退院時共同指導加算.Checked AndAlso .chk退院時共同指導加算_2回目.Checked AndAlso is退院時共同指導加算_2回目可能

            .cmb資格者区分.Enabled = .RadioButton22.Enabled 'チェック

            ' The groups are locked for 初期加算 and for a 減算 row whose parent row was found, because
            ' those rows take their settings from elsewhere.
            Dim isグループ使用可能 As Boolean
            isグループ使用可能 = True
            '「看護サービス」と「初期加算」は 
            '通常サービスで、「通所利用減算」「同一建物減算」は「初期加算」行でない場合は使えない。
            If .radioサービス種別_通所利用減算.Checked OrElse .radioサービス種別_同一建物減算日割１.Checked OrElse .radioサービス種別_同一建物減算日割２.Checked Then
                Me.m減算行のとき親の本体行_スケジュール = Me.s_find減算行のとき登録済み親の本体行()
                If (Me.m減算行のとき親の本体行_スケジュール IsNot Nothing) Then

                    isグループ使用可能 = False
                End If
            ElseIf .radioサービス種別_初期加算.Checked Then
                isグループ使用可能 = False
            End If

            Me.s_set減算行のときの親の本体行情報()

            .GroupBox1.Enabled = isグループ使用可能

            ' GroupBox3 needs usable groups and either 定期巡回 with RadioButton1 or 随時訪問 with
            ' RadioButton21, since AndAlso binds tighter than OrElse. The 特別管理 区分 radios follow
            ' the checkbox.
            .GroupBox3.Enabled = isグループ使用可能 AndAlso (.RadioButton6.Checked AndAlso .RadioButton1.Checked OrElse .RadioButton17.Checked AndAlso .RadioButton21.Checked)
            .rdo特別管理加算Ⅰ.Enabled = .chk特別管理加算.Checked
            .rdo特別管理加算Ⅱ.Enabled = .chk特別管理加算.Checked


            .Label13.Enabled = isグループ使用可能
            .Panel16.Enabled = isグループ使用可能
            .Panel8.Enabled = isグループ使用可能

            ' 給付単位 is normally editable only for a new monthly balloon with usable groups.
            .radio給付単位_日割り.Enabled = mIs新規吹き出し AndAlso (Me.データ_週間or月間 <> FCLib.en.吹き出し_週間or月間.週間) AndAlso isグループ使用可能
            .radio給付単位_１ヶ月.Enabled = mIs新規吹き出し AndAlso (Me.データ_週間or月間 <> FCLib.en.吹き出し_週間or月間.週間) AndAlso isグループ使用可能

            ' Panel8 is off for 初期加算 and 減算 rows; otherwise an existing monthly balloon that
            ' passes f_check月額報酬から日割への変更可能 reopens the 給付単位 radios and the 日割 combos.
            If isNot初期加算行 OrElse isNot減算 Then
                .Panel8.Enabled = False
            Else

                If Me.f_check月額報酬から日割への変更可能 Then

                    .Panel8.Enabled = True
                    .radio給付単位_日割り.Enabled = True
                    .radio給付単位_１ヶ月.Enabled = True
                    .cmb日割_開始日.Enabled = True
                    .cmb日割_終了日.Enabled = True

                End If
            End If


            If .panelターミナルケア.Visible Then
                .date死亡日.Enabled = .chkターミナルケア.Checked

            End If
            ' Forces a calendar rebuild whatever event led here.
            Me.mIsカレンダーClick = True
            Me.s_renewカレンダー選択日()
            Me.mIsカレンダーClick = False


            ' An existing balloon cannot change its special kind; off the 実績管理 tab the 随時 radios
            ' are locked too, and special rows lock every base-kind radio in the group below.
            If mIs新規吹き出し Then

            Else
                .radioサービス種別_通所利用減算.Enabled = False
                .radioサービス種別_初期加算.Enabled = False
                .radioサービス種別_同一建物減算日割１.Enabled = False
                .radioサービス種別_同一建物減算日割２.Enabled = False
                .lbl同一建物減算日割.Enabled = False

                If (Run.MajorNo = en.タブボタン_番号.実績管理) Then
                    'OK
                Else
                    .RadioButton16.Enabled = False
                    .RadioButton17.Enabled = False
                    .RadioButton20.Enabled = False
                    .RadioButton21.Enabled = False

                End If
                Dim group As RadioButton() = {.RadioButton6, _
                                               .radioサービス種別_通常サービス, _
                                   .RadioButton1, _
                                   .RadioButton16, _
                                   .RadioButton17,
                                   .RadioButton20, _
                           .RadioButton21 _
                                   }
                If .radioサービス種別_通所利用減算.Checked OrElse _
                    .radioサービス種別_初期加算.Checked OrElse _
                    .radioサービス種別_同一建物減算日割１.Checked OrElse _
                    .radioサービス種別_同一建物減算日割２.Checked Then


                    Dim rd As RadioButton
                    For Each rd In group
                        rd.Enabled = False
                    Next
                End If
            End If

        End With

    End Sub



    ''' <summary>
    ''' Finds the registered base row a 減算 row belongs to: same service and office, kind 定期巡回, 随時訪問
    ''' or 随時対応, and the same 日割 form. A 日割 schedule needs a row whose name contains 日割 with the
    ''' same start and end day; a fixed-fee schedule needs a row without 日割. Returns the first
    ''' match, or Nothing for other kinds, no office or no match; rows come from the 実績 list on the
    ''' 実績管理 tab, else the plan list.
    ''' </summary>
    Private Function s_find減算行のとき登録済み親の本体行() As c月間DB_データ
        Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護
        bpc = Me.mData.スケジュールデータ

        If bpc._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.通所利用減算 OrElse _
          bpc._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１ OrElse _
          bpc._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２ Then
        Else
            Return Nothing
        End If

        If "" <> bpc.FK_事業所 Then
            Dim db定期 As List(Of c月間DB_データ)
            db定期 = Me.請求_利用者情報.DB月間プラン_リスト
            If (Run.MajorNo = en.タブボタン_番号.実績管理) Then
                db定期 = Me.請求_利用者情報.DB月間実績_リスト
            End If
            For Each db As c月間DB_データ In db定期
                If (bpc.intサービス種類 = db.Intサービス種類) AndAlso bpc.FK_事業所 = db.FK_サービス事業所 Then

                    Select Case CType(fc.ToInt(db.対象_7X_小規模多機能_サービス種別), en.定期巡回随時訪問介護看護サービス種別)
                        Case en.定期巡回随時訪問介護看護サービス種別.定期巡回, _
                             en.定期巡回随時訪問介護看護サービス種別.随時訪問, _
                             en.定期巡回随時訪問介護看護サービス種別.随時対応
                            If (bpc.Is日割タイプ) AndAlso 0 < InStr(db.サービスコード名称, "日割") Then
                                If (bpc.日割_サービス開始日付 = db.対象_XX_日割開始日 AndAlso _
                                    bpc.日割_サービス終了日付 = db.対象_XX_日割終了日) Then
                                Else
                                    Continue For
                                End If
                            Else

                                If (Not bpc.Is日割タイプ) AndAlso (0 = InStr(db.サービスコード名称, "日割")) Then
                                Else
                                    Continue For
                                End If
                            End If
                            Return db


                    End Select


                End If
            Next
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' For a 減算 row whose parent was found, copies the parent's fee category into the schedule and
    ''' the radios, its 資格者区分 (value plus 1, or 0 when empty) and its 市町村独自加算 (value minus 1 when
    ''' above 0).
    ''' </summary>
    Private Sub s_set減算行のときの親の本体行情報()
        With Me.クライアントForm
            Me.m減算行のとき親の本体行_スケジュール = Me.s_find減算行のとき登録済み親の本体行()
            If .radioサービス種別_通所利用減算.Checked OrElse _
                .radioサービス種別_同一建物減算日割１.Checked OrElse .radioサービス種別_同一建物減算日割２.Checked Then
            Else
                Exit Sub
            End If

            If Me.m減算行のとき親の本体行_スケジュール Is Nothing Then
                Exit Sub
            End If


            Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護
            bpc = Me.mData.スケジュールデータ

            bpc._s訪問介護看護費区分 = Me.m減算行のとき親の本体行_スケジュール.対象_76_訪問介護看護_訪問介護看護費区分

            .RadioButton7.Checked = 1 = fc.ToInt(bpc._s訪問介護看護費区分)
            .RadioButton22.Checked = 2 = fc.ToInt(bpc._s訪問介護看護費区分)
            .RadioButton23.Checked = 3 = fc.ToInt(bpc._s訪問介護看護費区分)
            .cmb資格者区分.SelectedIndex = CInt(IIf("" <> Me.m減算行のとき親の本体行_スケジュール.対象_76_訪問介護看護_資格者区分, fc.ToInt(Me.m減算行のとき親の本体行_スケジュール.対象_76_訪問介護看護_資格者区分) + 1, 0))

            If (0 < Me.m減算行のとき親の本体行_スケジュール.対象_7X_小規模多機能_市町村独自加算) Then
                .cmb市町村独自加算.SelectedIndex = Me.m減算行のとき親の本体行_スケジュール.対象_7X_小規模多機能_市町村独自加算 - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the fee category from the office's existing rows when they agree on one; otherwise
    ''' picks RadioButton23 when the office 施設区分 is 2 and leaves the radios alone in other cases.
    ''' Events are off, so these changes start no pass.
    ''' </summary>
    Private Sub s_set既存のスケジュールから訪問介護看護費区分のデフォルト設定(ByVal iFK_事業所 As String)
        Dim dbObj_find訪問介護看護費区分 As Object
        dbObj_find訪問介護看護費区分 = Me.f_find訪問介護看護費区分_最初に見つかった区分(iFK_事業所)
        Dim 訪問介護看護費区分 As String = ""

        If dbObj_find訪問介護看護費区分 IsNot Nothing Then
            If Me.データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
                訪問介護看護費区分 = CType(dbObj_find訪問介護看護費区分, c週間DB_データ).対象_76_訪問介護看護_訪問介護看護費区分
            Else
                訪問介護看護費区分 = CType(dbObj_find訪問介護看護費区分, c月間DB_データ).対象_76_訪問介護看護_訪問介護看護費区分
            End If
        End If
        Me._DisableControlEvent()
        If ("" <> 訪問介護看護費区分) Then
            With Me.クライアントForm
                .RadioButton7.Checked = 1 = fc.ToInt(訪問介護看護費区分)
                .RadioButton22.Checked = 2 = fc.ToInt(訪問介護看護費区分)
                .RadioButton23.Checked = 3 = fc.ToInt(訪問介護看護費区分)
            End With
        Else
            If 2 = fc.ToInt(Me.m施設区分) Then
                Me.クライアントForm.RadioButton23.Checked = True
            End If
        End If
        Me._EnableControlEvent()
    End Sub

    ''' <summary>
    ''' Finds the fee category used by the office's rows of this service: weekly rows in weekly
    ''' mode, otherwise monthly rows (the 実績 list on the 実績管理 tab). Kinds 4 to 7 are skipped, and
    ''' with isFK_事業所のみ一致するだけ the first remaining row is returned. Otherwise only rows with category
    ''' 1 or more count and, by default, all must agree: rows 2, 2 give the first row, rows 2, 3
    ''' give Nothing. With is最後のスケジュールまで確認する False the first one is returned.
    ''' </summary>
    Private Function f_find訪問介護看護費区分_最初に見つかった区分(ByVal iFK_事業所 As String, Optional ByVal isFK_事業所のみ一致するだけ As Boolean = False,
                            Optional ByVal is最後のスケジュールまで確認する As Boolean = True) As Object

        Dim result As Object = Nothing
        If Me.データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            For Each db As c週間DB_データ In Me.請求_利用者情報.DB週間プラン_リスト
                If (mData.スケジュールデータ.intサービス種類 = db.Intサービス種類) AndAlso db.FK_サービス事業所 = iFK_事業所 Then
                    Select Case fc.ToInt(db.対象_7X_小規模多機能_サービス種別)
                        Case 4, 6, 7
                            Continue For
                    End Select
                    Select Case fc.ToInt(db.対象_7X_小規模多機能_サービス種別)
                        Case 5
                            Continue For

                    End Select

                    If (isFK_事業所のみ一致するだけ) Then
                        Return db
                    End If

                    If (1 <= fc.ToInt(db.対象_76_訪問介護看護_訪問介護看護費区分)) Then
                        If (result Is Nothing) Then
                            result = db
                            If (is最後のスケジュールまで確認する = False) Then
                                ' 初めに見つかった訪問看護費区分
                                Exit For
                            End If
                        Else
                            If (CType(result, c週間DB_データ).対象_76_訪問介護看護_訪問介護看護費区分 = db.対象_76_訪問介護看護_訪問介護看護費区分) Then
                            Else
                                result = Nothing
                                Exit For
                            End If

                        End If
                    End If
                End If
            Next
        Else
            Dim tmp_db定期 As List(Of c月間DB_データ)
            tmp_db定期 = Me.請求_利用者情報.DB月間プラン_リスト
            If (Run.MajorNo = en.タブボタン_番号.実績管理) Then
                tmp_db定期 = Me.請求_利用者情報.DB月間実績_リスト
            End If
            For Each db As c月間DB_データ In tmp_db定期
                If (mData.スケジュールデータ.intサービス種類 = db.Intサービス種類) AndAlso db.FK_サービス事業所 = iFK_事業所 Then

                    Select Case fc.ToInt(db.対象_7X_小規模多機能_サービス種別)
                        Case 4, 6, 7
                            Continue For
                    End Select

                    Select Case fc.ToInt(db.対象_7X_小規模多機能_サービス種別)
                        Case 5
                            Continue For

                    End Select

                    If (isFK_事業所のみ一致するだけ) Then
                        Return db
                    End If

                    ' Monthly rows must also share the schedule's 日割 form: 日割 in the code name
                    ' exactly when the schedule is 日割, and then the same start and end day.
                    If (0 < InStr(db.対象_サービスコード名称, "日割")) = mData.スケジュールデータ.Is日割タイプ AndAlso _
                        (mData.スケジュールデータ.Is日割タイプ = False OrElse _
                        (db.対象_XX_日割開始日 = mData.スケジュールデータ.日割_サービス開始日付 AndAlso _
                        db.対象_XX_日割終了日 = mData.スケジュールデータ.日割_サービス終了日付)) Then
                        If (1 <= fc.ToInt(db.対象_76_訪問介護看護_訪問介護看護費区分)) Then
                            If (result Is Nothing) Then
                                result = db
                                If (is最後のスケジュールまで確認する = False) Then
                                    ' 初めに見つかった訪問看護費区分
                                    Exit For
                                End If
                            Else
                                If (CType(result, c月間DB_データ).対象_76_訪問介護看護_訪問介護看護費区分 = db.対象_76_訪問介護看護_訪問介護看護費区分) Then
                                Else
                                    result = Nothing
                                    Exit For
                                End If

                            End If
                        End If
                    End If
                End If
            Next
        End If
        Return result
    End Function

    ''' <summary>
    ''' When existing rows agree on a fee category that differs from the newly chosen one, tells the
    ''' user that every row of the month, or of the 日割 period, will get the new one. The radio text
    ''' gets the same number prefix as the stored strings before both go through ToInt, and Mid from
    ''' position 3 drops it for the message.
    ''' </summary>
    Private Sub s_warning訪問介護看護費区分メッセージ()
        Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護
        bpc = Me.mData.スケジュールデータ
        If bpc Is Nothing Then
            Exit Sub
        End If

        Dim dbObj_find訪問介護看護費区分 As Object
        dbObj_find訪問介護看護費区分 = Me.f_find訪問介護看護費区分_最初に見つかった区分(bpc.FK_事業所)

        Dim 訪問介護看護費区分 As String = ""

        If dbObj_find訪問介護看護費区分 IsNot Nothing Then
            If Me.データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
                訪問介護看護費区分 = CType(dbObj_find訪問介護看護費区分, c週間DB_データ).対象_76_訪問介護看護_訪問介護看護費区分
            Else
                訪問介護看護費区分 = CType(dbObj_find訪問介護看護費区分, c月間DB_データ).対象_76_訪問介護看護_訪問介護看護費区分

            End If
        End If
        If "" = 訪問介護看護費区分 Then
            Exit Sub
        End If

        Dim 新規選択_Str As String
        Dim add_mm As String
        With Me.クライアントForm
            新規選択_Str = ""
            If .RadioButton7.Checked Then
                新規選択_Str = "1." & .RadioButton7.Text
            ElseIf .RadioButton22.Checked Then
                新規選択_Str = "2." & .RadioButton22.Text
            ElseIf .RadioButton23.Checked Then
                新規選択_Str = "3." & .RadioButton23.Text
            End If
            If "" = 新規選択_Str Then
                Exit Sub
            End If
            If (fc.ToInt(訪問介護看護費区分) <> fc.ToInt(新規選択_Str)) Then
                add_mm = "対象月の"
                If .radio給付単位_日割り.Checked Then
                    add_mm = "日割期間に含まれる"
                End If
                MsgBox(add_mm & "全てのスケジュールに対し「" & Mid(新規選択_Str, 3) & "」をセットします。")
            End If
        End With

    End Sub

    ''' <summary>
    ''' Copies additions from the office's first row not of kind 4 to 7 in the current mode,
    ''' whatever its 日割 form or category: サービス提供体制強化, 処遇改善, 中山間地域 (checked when 2), 市町村独自加算 (value
    ''' minus 1, at least 0), 同一建物居住減算, 生活機能向上連携 and 総合マネジメント. With no such row, only 市町村独自加算 and
    ''' 総合マネジメント come from the office settings.
    ''' </summary>
    Private Sub s_set既存のスケジュールから加算などのデフォルト設定()
        If Me.mData.スケジュールデータ Is Nothing Then
            Exit Sub
        End If

        Dim 設定されているデータ As Object
        設定されているデータ = Me.f_find訪問介護看護費区分_最初に見つかった区分(Me.mData.スケジュールデータ.FK_事業所, True, False)
        Me._DisableControlEvent()

        Me.IsScreen2Dataの処理中 = True
        If 設定されているデータ Is Nothing Then

            With Me.クライアントForm
                ' Math.Max keeps the index at 0 when the setting is 0 or less.
                .cmb市町村独自加算.SelectedIndex = Math.Max(0, fc.ToInt(Me.m市町村独自加算_デフォルト値) - 1)
                cVal.ToCheckBox_あり(.chk総合マネジメント体制強化加算, Me.m総合マネジメント体制強化加算_デフォルト値)

            End With
        ElseIf Me.データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            Dim db週間 As c週間DB_データ
            db週間 = CType(設定されているデータ, c週間DB_データ)
            With Me.クライアントForm


                cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_処遇改善や提供体制加算用(Me.画面_サービス提供強化加算_なし, Me.画面_サービス提供強化加算_Ⅰイ, Me.画面_サービス提供強化加算_Ⅰロ, Me.画面_サービス提供強化加算_Ⅱ, Me.画面_サービス提供強化加算_Ⅲ, db週間.対象_XX_サービス提供体制強化加算)
                cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_処遇改善加算(Me.画面_介護職員処遇改善加算_なし, Me.画面_介護職員処遇改善加算_Ⅰ, Me.画面_介護職員処遇改善加算_Ⅱ, Me.画面_介護職員処遇改善加算_Ⅲ, Me.画面_介護職員処遇改善加算_Ⅳ, Me.画面_介護職員処遇改善加算_Ⅴ, db週間.対象_XX_介護職員処遇改善加算, Me.請求_利用者情報.請求年月_月初)


                Me.画面_中山間地域事業所.Checked = 2 = fc.ToInt(db週間.対象_XX_中山間地域事業所加算)
                Me.画面_中山間地域利用者.Checked = 2 = fc.ToInt(db週間.対象_XX_中山間地域利用者加算)

                .cmb市町村独自加算.SelectedIndex = Math.Max(0, db週間.対象_7X_小規模多機能_市町村独自加算 - 1)

                cVal.ToRadioButton_なし_Ⅰ_Ⅱ(Me.画面_同一建物居住減算_なし, Me.画面_同一建物居住減算_20人以上, Me.画面_同一建物居住減算_50人以上, db週間.対象_XX_同一建物居住減算)


                cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radio生活機能向上連携加算_なし, .radio生活機能向上連携加算_Ⅰ, .radio生活機能向上連携加算_Ⅱ, db週間.対象_XX_生活機能向上連携加算)

                cVal.ToCheckBox_あり(.chk総合マネジメント体制強化加算, db週間.対象_7X_総合マネジメント体制強化加算)

            End With

        Else

            Dim db定期 As c月間DB_データ
            db定期 = CType(設定されているデータ, c月間DB_データ)
            With Me.クライアントForm
                cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_処遇改善や提供体制加算用(Me.画面_サービス提供強化加算_なし, Me.画面_サービス提供強化加算_Ⅰイ, Me.画面_サービス提供強化加算_Ⅰロ, Me.画面_サービス提供強化加算_Ⅱ, Me.画面_サービス提供強化加算_Ⅲ, db定期.対象_XX_サービス提供体制強化加算)
                cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_処遇改善加算(Me.画面_介護職員処遇改善加算_なし, Me.画面_介護職員処遇改善加算_Ⅰ, Me.画面_介護職員処遇改善加算_Ⅱ, Me.画面_介護職員処遇改善加算_Ⅲ, Me.画面_介護職員処遇改善加算_Ⅳ, Me.画面_介護職員処遇改善加算_Ⅴ, db定期.対象_XX_介護職員処遇改善加算, Me.請求_利用者情報.請求年月_月初)
                Me.画面_中山間地域事業所.Checked = 2 = fc.ToInt(db定期.対象_XX_中山間地域事業所加算)
                Me.画面_中山間地域利用者.Checked = 2 = fc.ToInt(db定期.対象_XX_中山間地域利用者加算)

                .cmb市町村独自加算.SelectedIndex = Math.Max(0, db定期.対象_7X_小規模多機能_市町村独自加算 - 1)

                cVal.ToRadioButton_なし_Ⅰ_Ⅱ(Me.画面_同一建物居住減算_なし, Me.画面_同一建物居住減算_20人以上, Me.画面_同一建物居住減算_50人以上, db定期.対象_XX_同一建物居住減算)

                cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radio生活機能向上連携加算_なし, .radio生活機能向上連携加算_Ⅰ, .radio生活機能向上連携加算_Ⅱ, db定期.対象_XX_生活機能向上連携加算)

                cVal.ToCheckBox_あり(.chk総合マネジメント体制強化加算, db定期.対象_7X_総合マネジメント体制強化加算)

            End With
        End If

        Me._EnableControlEvent()
    End Sub

    ''' <summary>
    ''' Chooses a 日割 period for a new balloon from the office's registered 日割 rows, only with an
    ''' office and with no pass running. The first loop finds the period holding the schedule's
    ''' start day, or the first period when there is no start date, and notes other offices or
    ''' differing periods; the second applies the first suitable row and returns.
    ''' </summary>
    Private Sub s_set日割期間のデフォルト設定()

        If (Me.mIs新規吹き出し = False) Then
            Exit Sub
        End If

        If Me.IsScreen2Dataの処理中 Then
            Exit Sub
        End If


        Dim FK_事業所 As String



        FK_事業所 = mData.スケジュールデータ.FK_事業所

        Dim 訪問介護看護費区分 As String
        訪問介護看護費区分 = ""
        If Me.クライアントForm.RadioButton7.Checked Then
            訪問介護看護費区分 = "1.Ⅰ（１）"
        ElseIf Me.クライアントForm.RadioButton22.Checked Then
            訪問介護看護費区分 = "2.Ⅰ（２）"
        ElseIf Me.クライアントForm.RadioButton23.Checked Then
            訪問介護看護費区分 = "3.Ⅱ"
        End If

        If (FK_事業所 = "") Then
            Exit Sub
        End If
        Dim db月間プラン As List(Of c月間DB_データ)
        db月間プラン = Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト
        Dim 合致する日割期間開始日 As Integer = 0
        Dim 合致する日割期間終了日 As Integer = 0
        Dim 日割対象他社含む As Boolean = False
        Dim 日割候補リスト As List(Of c請求_月単位情報.c日割_期間)
        Dim デフォルト_開始日 As Integer
        Dim デフォルト_終了日 As Integer


        デフォルト_開始日 = Math.Max(0, Me.クライアントForm.cmb日割_開始日.SelectedIndex)
        デフォルト_終了日 = Math.Max(0, Me.クライアントForm.cmb日割_終了日.SelectedIndex)


        日割候補リスト = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.f_Make日割期間(mData.スケジュールデータ.intサービス種類, Me.請求_利用者情報.保険証情報, デフォルト_開始日, デフォルト_終了日)
        For Each bpc As c月間DB_データ In db月間プラン
            With bpc
                If mData.スケジュールデータ.intサービス種類 <> .Intサービス種類 Then
                    Continue For
                End If
                If .Is地域密着型_7X_初期加算行 _
                    OrElse .Is地域密着型_7X_減算独立行 Then
                    Continue For
                End If
                If (FK_事業所 = .FK_サービス事業所) Then
                    ' A 日割 start of 0 or 99 marks a non-日割 row, which this loop skips.
                    If 0 = .対象_XX_日割開始日 OrElse 99 = .対象_XX_日割開始日 Then
                    Else
                        ' A second, different period for the same office also sets 日割対象他社含む, which
                        ' later makes the period dialog appear.
                        If (0 < 合致する日割期間開始日) AndAlso (合致する日割期間開始日 <> .対象_XX_日割開始日) Then

                            日割対象他社含む = True
                        Else

                            If mAdo.isNullDate(mData.スケジュールデータ.サービス開始_日時) OrElse _
                                (.対象_XX_日割開始日 <= fc.d日付関係.日付D_Int(mData.スケジュールデータ.サービス開始_日時)) AndAlso _
                                (fc.d日付関係.日付D_Int(mData.スケジュールデータ.サービス開始_日時) <= .対象_XX_日割終了日) Then
                                合致する日割期間開始日 = .対象_XX_日割開始日
                                合致する日割期間終了日 = .対象_XX_日割終了日
                                If mAdo.isNullDate(mData.スケジュールデータ.サービス開始_日時) Then
                                Else
                                    日割対象他社含む = False
                                    Exit For
                                End If
                            End If

                        End If

                    End If
                Else
                    If Not (FK_事業所 = .FK_サービス事業所) Then
                        日割対象他社含む = True

                    End If
                End If
            End With
        Next

        For Each bpc As c月間DB_データ In db月間プラン

            With bpc
                If mData.スケジュールデータ.intサービス種類 <> .Intサービス種類 Then
                    Continue For
                End If
                If .Is地域密着型_7X_初期加算行 _
                    OrElse .Is地域密着型_7X_減算独立行 Then
                    Continue For
                End If
                ' A fixed-fee row of the office only copies its fee category when none is chosen
                ' yet, and then the search ends.
                If (FK_事業所 = .FK_サービス事業所) Then
                    If 0 = .対象_XX_日割開始日 OrElse 99 = .対象_XX_日割開始日 Then
                        If ("" = 訪問介護看護費区分) Then
                            If (1 = fc.ToInt(.対象_76_訪問介護看護_訪問介護看護費区分)) Then
                                Me.クライアントForm.RadioButton7.Checked = True
                            ElseIf (2 = fc.ToInt(.対象_76_訪問介護看護_訪問介護看護費区分)) Then
                                Me.クライアントForm.RadioButton22.Checked = True

                            ElseIf (3 = fc.ToInt(.対象_76_訪問介護看護_訪問介護看護費区分)) Then
                                Me.クライアントForm.RadioButton23.Checked = True
                            End If
                            Return
                        End If

                    ElseIf Me.クライアントForm.cmb日割_開始日.SelectedIndex <= 0 OrElse Me.クライアントForm.cmb日割_開始日.SelectedIndex <> 合致する日割期間開始日 Then
                        ' A 日割 row applies when no period is chosen or the chosen start differs
                        ' from the matched one. With no category, or with other offices or
                        ' periods, the 日割 radio is set and s_select日割期間 picks the period; if there
                        ' is still no category, the first row of this service (not 初期加算) starting
                        ' inside that period supplies it, with the end taken as 23:59:58 of the
                        ' last day so rows on that day count.
                        If "" = 訪問介護看護費区分 OrElse 日割対象他社含む Then
                            Me._DisableControlEvent()
                            Me.クライアントForm.radio給付単位_日割り.Checked = True
                            Me.s_select日割期間(日割候補リスト, 合致する日割期間開始日, 合致する日割期間終了日, Me.クライアントForm.cmb日割_開始日, Me.クライアントForm.cmb日割_終了日)
                            If "" = 訪問介護看護費区分 AndAlso 1 <= Me.クライアントForm.cmb日割_開始日.SelectedIndex Then
                                For Each db As c月間DB_データ In db月間プラン
                                    If mData.スケジュールデータ.intサービス種類 = db.Intサービス種類 AndAlso Not db.Is地域密着型_7X_初期加算行 Then
                                    Else
                                        Continue For
                                    End If
                                    Dim 日割開始日時 As Date = fc.d日付関係.西暦YMD_Date日指定(Me.請求_利用者情報.請求年月_月初, Me.クライアントForm.cmb日割_開始日.SelectedIndex)
                                    Dim 日割終了日時 As Date = fc.d日付関係.西暦YMD_Date日指定(Me.請求_利用者情報.請求年月_月初, Me.クライアントForm.cmb日割_終了日.SelectedIndex)
                                    日割終了日時 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(日割終了日時) & " 23:59:58")
                                    If 日割開始日時 <= db.サービス開始日時 AndAlso db.サービス開始日時 <= 日割終了日時 Then
                                        If (1 = fc.ToInt(db.対象_76_訪問介護看護_訪問介護看護費区分)) Then
                                            Me.クライアントForm.RadioButton7.Checked = True
                                        ElseIf (2 = fc.ToInt(db.対象_76_訪問介護看護_訪問介護看護費区分)) Then
                                            Me.クライアントForm.RadioButton22.Checked = True
                                        ElseIf (3 = fc.ToInt(db.対象_76_訪問介護看護_訪問介護看護費区分)) Then
                                            Me.クライアントForm.RadioButton23.Checked = True
                                        End If
                                        Exit For
                                    End If
                                Next
                            End If
                            Me._EnableControlEvent()
                            Return
                        End If
                        ' When the chosen category equals this row's, only the 日割 radio and the
                        ' period are set.
                        If fc.ToInt(訪問介護看護費区分) = fc.ToInt(.対象_76_訪問介護看護_訪問介護看護費区分) Then
                            Me._DisableControlEvent()
                            Me.クライアントForm.radio給付単位_日割り.Checked = True
                            Me.s_select日割期間(日割候補リスト, 合致する日割期間開始日, 合致する日割期間終了日, Me.クライアントForm.cmb日割_開始日, Me.クライアントForm.cmb日割_終了日)
                            Me._EnableControlEvent()
                            Return
                        End If
                    End If

                End If
            End With
        Next
        ' With other offices or periods and no row applied, the period is still offered.
        If 日割対象他社含む Then
            Me.s_select日割期間(日割候補リスト, 合致する日割期間開始日, 合致する日割期間終了日, Me.クライアントForm.cmb日割_開始日, Me.クライアントForm.cmb日割_終了日)
        End If
    End Sub

    ''' <summary>
    ''' Offers the free 日割 periods of the month and lets the user pick one, only while the 日割 radio
    ''' is checked. A day is busy if another 日割 row covers it, if another office has a row starting
    ''' that day, or if its care level is empty or starts with 要支援; each run of free days becomes a
    ''' period, next to the own office's registered periods. With one period or none, no dialog is
    ''' shown.
    ''' </summary>
    Private Sub s_select日割期間(ByVal i月単位情報の日割期間リスト As List(Of c請求_月単位情報.c日割_期間), _
                   ByVal デフォルト_開始日 As Integer, ByVal デフォルト_終了日 As Integer, _
                   ByVal cmb開始日 As ComboBox, ByVal cmb終了日 As ComboBox)

        If Me.クライアントForm.radio給付単位_日割り.Checked = False Then
            Exit Sub
        End If

        Dim init_期間 As String
        init_期間 = ""

        Dim init_day As Integer

        Dim 日割期間コレクション As List(Of c請求_月単位情報.c日割_期間)
        Dim is日割期間あり As Boolean(), d_page As Integer
        Dim l_day As Integer, l_point As Integer, d_point As Integer

        日割期間コレクション = New List(Of c請求_月単位情報.c日割_期間)
        ' Indexed by day, up to the month's last day.
        ReDim is日割期間あり(fc.d日付関係.日付D_Int(Me.請求_利用者情報.請求年月_月末))

        For Each new_bpc As c月間DB_データ In Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト

            With new_bpc

                If (.Is地域密着型_7X_初期加算行) Then Continue For
                If (mData.スケジュールデータ.intサービス種類 <> .Intサービス種類) Then Continue For

                ' Another office's row blocks only its start day; an own-office row adds its
                ' registered period to the list.
                If .FK_サービス事業所 <> mData.スケジュールデータ.FK_事業所 Then
                    is日割期間あり(fc.d日付関係.日付D_Int(.サービス開始日時)) = True
                Else
                    c請求_月単位情報.c日割_期間.Add(日割期間コレクション, .対象_XX_日割開始日, .対象_XX_日割終了日)
                End If

                ' Any row with a 日割 start above 0 blocks its whole period, whichever office it
                ' belongs to.
                If (0 < .対象_XX_日割開始日) Then
                    For d_point = .対象_XX_日割開始日 To .対象_XX_日割終了日
                        is日割期間あり(d_point) = True
                    Next
                End If


            End With
        Next

        ' Days with no care level or a 要支援 level cannot be 日割 days.
        For d_page = 1 To is日割期間あり.Length - 1
            If ("" = Me.請求_利用者情報.保険証情報.要介護リスト(d_page) OrElse "要支援" = Mid(Me.請求_利用者情報.保険証情報.要介護リスト(d_page), 1, 3)) Then
                is日割期間あり(d_page) = True
            End If

        Next

        ' Each free run is added from its first day to the day before the next busy day or the
        ' month end. Example: a 30-day month busy on days 1-10 and 21-30 adds 11-20; setting
        ' d_page to the run end lets the scan go on after it.
        l_day = 0
        Dim l_max As Integer

        For d_page = 1 To is日割期間あり.Length - 1
            If (is日割期間あり(d_page) = True) Then
                Continue For
            End If
            l_day = d_page

            d_point = 0
            l_max = is日割期間あり.Length - 0
            For d_point = d_page To l_max
                If d_point = is日割期間あり.Length OrElse (is日割期間あり(d_point) = True) Then
                    d_point = d_point - 1
                    c請求_月単位情報.c日割_期間.Add(日割期間コレクション, l_day, d_point)
                    Exit For
                End If
            Next
            d_page = d_point
        Next


        ' With at most one period: empty combos get the defaults passed in, and with exactly one
        ' period, combos not both inside it are moved onto it.
        If 日割期間コレクション.Count <= 1 Then

            Me._DisableControlEvent()
            If (cmb開始日.SelectedIndex <= 0 AndAlso cmb終了日.SelectedIndex <= 0) Then
                cmb開始日.SelectedIndex = デフォルト_開始日
                cmb終了日.SelectedIndex = デフォルト_終了日
            Else
                If (1 = 日割期間コレクション.Count) Then
                    If (日割期間コレクション(0).開始日付 <= cmb開始日.SelectedIndex AndAlso _
                        cmb開始日.SelectedIndex <= 日割期間コレクション(0).終了日付 AndAlso _
                        日割期間コレクション(0).開始日付 <= cmb終了日.SelectedIndex AndAlso _
                        cmb終了日.SelectedIndex <= 日割期間コレクション(0).終了日付) Then
                    Else
                        cmb開始日.SelectedIndex = 日割期間コレクション(0).開始日付
                        cmb終了日.SelectedIndex = 日割期間コレクション(0).終了日付
                    End If

                End If
            End If

            Me._EnableControlEvent()
            Exit Sub
        End If

        ' With a period already in the combos, the preselection is, in order: an exact match, a
        ' period sharing its start or end, a period containing both days, or else a new period
        ' added for the combo days when no period starts or ends before them.
        If (1 <= cmb開始日.SelectedIndex) AndAlso (0 < cmb終了日.SelectedIndex) Then
            Dim セレクト前_単独表示_日付 As String
            Dim セレクト前_複数買う_日付 As String
            Dim セレクト前_複数範囲内_日付 As String
            Dim 期間外の指定あり As Boolean

            セレクト前_単独表示_日付 = ""
            セレクト前_複数買う_日付 = ""
            セレクト前_複数範囲内_日付 = ""
            期間外の指定あり = False


            For Each d期間 In 日割期間コレクション
                If d期間.開始日付 = cmb開始日.SelectedIndex AndAlso _
                    d期間.終了日付 = cmb終了日.SelectedIndex Then
                    セレクト前_単独表示_日付 = d期間.ToString
                    Exit For
                End If
                If d期間.開始日付 = cmb開始日.SelectedIndex OrElse _
                    d期間.終了日付 = cmb終了日.SelectedIndex Then
                    セレクト前_複数買う_日付 = d期間.ToString
                End If
                If d期間.開始日付 <= cmb開始日.SelectedIndex AndAlso _
                    cmb終了日.SelectedIndex <= d期間.終了日付 Then
                    セレクト前_複数範囲内_日付 = d期間.ToString
                End If
                If d期間.開始日付 < cmb開始日.SelectedIndex OrElse _
                    d期間.終了日付 < cmb終了日.SelectedIndex Then
                    期間外の指定あり = True
                End If
            Next

            If ("" <> セレクト前_単独表示_日付) Then
                init_期間 = セレクト前_単独表示_日付
            ElseIf ("" <> セレクト前_複数買う_日付) Then
                init_期間 = セレクト前_複数買う_日付
            ElseIf ("" <> セレクト前_複数範囲内_日付) Then
                init_期間 = セレクト前_複数範囲内_日付
            Else
                If (期間外の指定あり = False) Then
                    init_期間 = c請求_月単位情報.c日割_期間.Add(日割期間コレクション, cmb開始日.SelectedIndex, cmb終了日.SelectedIndex).ToString
                End If
            End If
        End If


        日割期間コレクション.Sort(New c請求_月単位情報.c日割_期間)
        ' The first selected calendar day overrides that choice: the period holding it is
        ' preselected.
        init_day = 0
        For day As Integer = 1 To 31
            If (Me.クライアントForm.dateカレンダー._My選択日リスト(day)) Then
                init_day = day

                Exit For
            End If
        Next
        If (0 < init_day) Then
            Dim d As c請求_月単位情報.c日割_期間

            For Each d In 日割期間コレクション
                If (d.開始日付 <= init_day AndAlso init_day <= d.終了日付) Then
                    init_期間 = d.ToString
                    Exit For
                End If
            Next

        End If

        Dim dlg As dlg日割期間の設定
        dlg = New dlg日割期間の設定

        ' The dialog has three radios, and one more is made for each period beyond three, so five
        ' periods add two. Radios are stacked 8 pixels apart, and the group box and dialog heights
        ' follow the last radio.
        With dlg
            Dim rdoList As List(Of System.Windows.Forms.RadioButton)

            rdoList = New List(Of System.Windows.Forms.RadioButton)
            rdoList.Add(.RadioButton1)
            .RadioButton1.Visible = False
            .RadioButton1.Top = 24
            rdoList.Add(.RadioButton2)
            .RadioButton2.Visible = False
            rdoList.Add(.RadioButton3)
            .RadioButton3.Visible = False

            If 日割期間コレクション.Count >= 4 Then
                Dim i As Integer
                For i = 0 To 日割期間コレクション.Count - 4
                    Dim rd As RadioButton
                    rd = New RadioButton
                    rd.Visible = False
                    rd.Height = .RadioButton1.Height
                    rd.Width = 150
                    .RadioButton1.Parent.Controls.Add(rd)
                    rdoList.Add(rd)
                Next

            End If

            For l_point = 0 To 日割期間コレクション.Count - 1
                rdoList(l_point).Visible = True
                rdoList(l_point).Text = String.Format("期間{0}：{1}", StrConv(CStr(l_point + 1), VbStrConv.Wide), 日割期間コレクション(l_point).ToString)
                ' A radio is checked when its text contains the preselected period text.
                If 0 < InStr(rdoList(l_point).Text, init_期間) Then
                    rdoList(l_point).Checked = True
                End If
                If (1 <= l_point) Then
                    rdoList(l_point).Left = rdoList(l_point - 1).Left
                    rdoList(l_point).Top = rdoList(l_point - 1).Top + rdoList(l_point - 1).Height + 8

                End If
            Next

            .GroupBox1.Height = rdoList(日割期間コレクション.Count - 1).Top + rdoList(日割期間コレクション.Count - 1).Height + (.RadioButton1.Top - 10)
            Dim 下余白 As Integer
            下余白 = 24
            .Height = .GroupBox1.Height + .GroupBox1.Top * 3 + .TableLayoutPanel1.Height + 下余白

            .GroupBox1.Text = "日割期間を選択してください..."

            ' On OK the combos take the checked period with events off, so choosing it starts no
            ' pass.
            If (.ShowDialog(Me.クライアントForm) = System.Windows.Forms.DialogResult.OK) Then
                Me._DisableControlEvent()
                For i As Integer = 0 To 日割期間コレクション.Count - 1
                    If (rdoList(i).Checked) Then
                        cmb開始日.SelectedIndex = 日割期間コレクション(i).開始日付
                        cmb終了日.SelectedIndex = 日割期間コレクション(i).終了日付
                        Exit For
                    End If
                Next
                Me._EnableControlEvent()
            End If
        End With
        dlg.Dispose()


    End Sub
    ''' <summary>
    ''' Reseeds the nursing additions from the chosen office's first nursing row of kind 1 or 3, and
    ''' takes the last non-empty death date among those rows. With no such row, terminal care is
    ''' only designated to the own office when its box is checked and no office holds it.
    ''' </summary>
    Private Sub s_set看護系加算のデフォルト設定()

        Dim db月単位 As c請求_月単位情報
        Dim db月間_all As List(Of c月間DB_データ)
        Dim db月間_血圧 As c月間DB_データ
        Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護

        db月単位 = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ
        db月間_all = Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト
        bpc = Me.mData.スケジュールデータ

        Dim 死亡日 As Date
        死亡日 = Nothing
        db月間_血圧 = Nothing
        For Each da As c月間DB_データ In db月間_all
            If (mData.スケジュールデータ.intサービス種類 = da.Intサービス種類) AndAlso (Me.m選択済み_FK_事業所 = da.FK_サービス事業所) Then

                If fc.ToInt(da.対象_7X_小規模多機能_サービス種別) = 1 OrElse _
                    fc.ToInt(da.対象_7X_小規模多機能_サービス種別) = 3 Then
                    If (da.対象_76_訪問介護看護_看護サービス = True) Then
                        If (db月間_血圧 Is Nothing) Then
                            db月間_血圧 = da
                        End If
                        If (Not (mAdo.isNullDate(da.対象_7X_死亡日))) Then
                            死亡日 = da.対象_7X_死亡日
                        End If
                    End If
                End If
            End If
        Next
        If db月間_血圧 Is Nothing Then

            If ("" = bpc._s指定済み_ターミナルケア加算_FK_事業所) AndAlso Me.クライアントForm.chkターミナルケア.Checked Then
                bpc._s指定済み_ターミナルケア加算_FK_事業所 = bpc.FK_事業所
            End If


            Exit Sub

        End If


        Me._DisableControlEvent()


        ' 退院時共同指導加算 and its two occurrences are taken from the month-level data.
        Me.クライアントForm.chk退院時共同指導加算.Checked = db月単位._pIs退院時共同指導加算を算定中
        ' Comparisons chain left to right, so "" = x = False is True when x is not empty.
        Me.クライアントForm.chk退院時共同指導加算_1回目.Checked = "" = db月単位._p退院時共同指導加算_FK_事業所_1回目 = False
        Me.クライアントForm.date退院時共同指導加算1回目_指導日._My日付 = db月単位.対象_XX_退院時共同指導加算_摘要_指導日_1回目
        Me.クライアントForm.chk退院時共同指導加算_2回目.Checked = "" = db月単位._p退院時共同指導加算_FK_事業所_2回目 = False
        Me.クライアントForm.date退院時共同指導加算2回目_指導日._My日付 = db月単位.対象_XX_退院時共同指導加算_摘要_指導日_2回目
        ' 特別管理 and 緊急時 are checked when the month field is not empty and contains that row's
        ' office FK; the 区分 radios take 2 for Ⅰ and 3 for Ⅱ.
        Me.クライアントForm.chk特別管理加算.Checked = ("" = db月単位.対象_76_特別管理 = False AndAlso (0 < InStr(db月単位.対象_76_特別管理, db月間_血圧.FK_サービス事業所)))
        Me.クライアントForm.rdo特別管理加算Ⅰ.Checked = 2 = fc.ToInt(db月単位.対象_76_特別管理加算区分)
        Me.クライアントForm.rdo特別管理加算Ⅱ.Checked = 3 = fc.ToInt(db月単位.対象_76_特別管理加算区分)
        Me.クライアントForm.chk緊急時訪問加算.Checked = ("" = db月単位.対象_76_緊急時訪問 = False AndAlso (0 < InStr(db月単位.対象_76_緊急時訪問, db月間_血圧.FK_サービス事業所)))

        ' The 資格者区分 index is the stored value plus 1 for 0, 1 and 2; empty or other values leave
        ' no selection (-1).
        Me.クライアントForm.cmb資格者区分.SelectedIndex = -1
        If ("" = db月間_血圧.対象_76_訪問介護看護_資格者区分) Then

        ElseIf ((0 = fc.ToInt(db月間_血圧.対象_76_訪問介護看護_資格者区分))) Then
            Me.クライアントForm.cmb資格者区分.SelectedIndex = 1
        ElseIf ((1 = fc.ToInt(db月間_血圧.対象_76_訪問介護看護_資格者区分))) Then
            Me.クライアントForm.cmb資格者区分.SelectedIndex = 2
        ElseIf ((2 = fc.ToInt(db月間_血圧.対象_76_訪問介護看護_資格者区分))) Then
            Me.クライアントForm.cmb資格者区分.SelectedIndex = 3
        End If

        Me.クライアントForm.chkターミナルケア.Checked = (2 = fc.ToInt(db月間_血圧.対象_7X_ターミナルケア))
        Me.クライアントForm.date死亡日._My日付 = 死亡日

        Me._EnableControlEvent()

    End Sub

    ''' <summary>
    ''' Used for 一体型: the last death date on the office's nursing rows of kind 1 or 3 turns terminal
    ''' care on with that date; when none is found nothing changes.
    ''' </summary>
    Private Sub s_setターミナルケア_死亡日()

        Dim db月間_all As List(Of c月間DB_データ)
        Dim db月間_血圧 As c月間DB_データ
        Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護

        db月間_all = Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト
        bpc = Me.mData.スケジュールデータ

        Dim 死亡日 As Date
        死亡日 = Nothing
        db月間_血圧 = Nothing
        For Each da As c月間DB_データ In db月間_all
            If (mData.スケジュールデータ.intサービス種類 = da.Intサービス種類) AndAlso (bpc.FK_事業所 = da.FK_サービス事業所) Then

                If fc.ToInt(da.対象_7X_小規模多機能_サービス種別) = 1 OrElse _
                    fc.ToInt(da.対象_7X_小規模多機能_サービス種別) = 3 Then
                    If (da.対象_76_訪問介護看護_看護サービス = True) Then
                        If (db月間_血圧 Is Nothing) Then
                            db月間_血圧 = da
                        End If

                        If (Not (mAdo.isNullDate(da.対象_7X_死亡日))) Then
                            死亡日 = da.対象_7X_死亡日
                        End If
                    End If
                End If
            End If
        Next
        If mAdo.isNullDate(死亡日) Then
            Exit Sub
        End If

        With Me.クライアントForm
            .chkターミナルケア.Checked = True
            .date死亡日._My日付 = 死亡日
            bpc._s有無_ターミナルケア = True
        End With


    End Sub


    Private Sub s_set日割期間のツールチップ()

    End Sub

    ''' <summary>
    ''' Before an office click is applied: with fee category 1 or 2 chosen, a clicked office whose
    ''' 施設区分 is 2 is refused with a message unless Shift is held. The check is skipped when no
    ''' category is chosen or no 施設区分 is cached.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

        Dim jjV2 As cCashJigyosyo
        jjV2 = mCashManager.Get_サービス事業所情報_PK_Key(m事業所リスト.GetClickingされようとしている事業所Key値)

        Dim 施設区分 As String
        Dim 新規選択_Str As String


        施設区分 = jjV2.f_Get事象優先_事業所体制_施設区分(mData.スケジュールデータ.intサービス種類, fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初), Nothing)
        新規選択_Str = ""
        If Me.クライアントForm.RadioButton7.Checked Then
            新規選択_Str = "1.Ⅰ（１）<一体型(介護)>"
        ElseIf Me.クライアントForm.RadioButton22.Checked Then
            新規選択_Str = "2.Ⅰ（２）<一体型(看護)>"
        ElseIf Me.クライアントForm.RadioButton23.Checked Then
            新規選択_Str = "3.Ⅱ<連携型>"
        End If
        If "" = 新規選択_Str Then
            Exit Sub
        End If
        If "" <> Me.m施設区分 Then
            If (Me.クライアントForm.RadioButton7.Checked OrElse _
            Me.クライアントForm.RadioButton22.Checked) Then
                If (2 = fc.ToInt(施設区分)) Then
                    MsgBox("クリックした事業所の施設区分が不正です。" & vbCr & vbCr & _
                           "　訪問介護看護費区分：" & Mid(新規選択_Str, 3) & vbCr & _
                           "　選択直前の事業所：<" & Mid(施設区分, 3) & ">")
                    If My.Computer.Keyboard.ShiftKeyDown = False Then
                        isCancel = True
                        Exit Sub
                    End If
                End If
            Else
            End If
        End If

        MyBase.カテゴリ別共通リスト_Clicking(isCancel:=isCancel)

    End Sub

    ''' <summary>
    ''' Shows a summary of insurance, 公費 and, for 日割 schedules, the month's 日割 periods with their
    ''' day counts. Example: a period 11～20 is listed as 10日間 (20 - 11 + 1).
    ''' </summary>
    Private Sub クライアントForm_btn介護保険情報Click(sender As Object, e As EventArgs)
        Dim cmsg As MsgBox_FC


        Dim msg As String

        msg = ""


        msg = msg & "●被保険者証情報："
        ' A mid-month care-level change shows the change day and the level from that day;
        ' otherwise the certification period and the month-end level are shown.
        If (0 < 請求_利用者情報.保険証情報.月途中_変更日) Then
            msg = msg & "【区分変更あり】" & 請求_利用者情報.保険証情報.月途中_変更日 & "日～ 【" & 請求_利用者情報.保険証情報.要介護リスト(請求_利用者情報.保険証情報.月途中_変更日) & "】"


        Else
            msg = msg & "" & fc.d日付関係.和暦YMD(請求_利用者情報.保険証情報.認定有効期間_開始, False) & " ～ " & fc.d日付関係.和暦YMD(請求_利用者情報.保険証情報.認定有効期間_終了, False) & " 【" & 請求_利用者情報.保険証情報.月末の要介護度 & "】"
        End If

        msg = msg & vbCrLf & vbCrLf

        msg = msg & "●公費情報："
        Dim is公費全月対象 As Boolean() = New Boolean(3) {}

        c請求_公費情報.Get公費対象判定リスト(Me.請求_利用者情報.公費リスト, Me.mData.スケジュールデータ.intサービス種類, Me.請求_利用者情報.請求年月_月初, is公費全月対象)
        Dim day As Integer
        ' A mid-month 公費 start day above 0 is shown with the first 公費 entry, labelled 生保 when its
        ' 制度 starts with "12"; otherwise the full-month flag at index 0 decides between showing
        ' that entry's validity period and 公費なし.
        day = c請求_公費情報.f_Get公費月途中_日付(請求_利用者情報.公費リスト, 請求_利用者情報.請求年月_月初)
        If (day > 0) Then
            msg = msg & "《月途中公費あり》" & day & "日～ 《" & IIf("12" = Mid(請求_利用者情報.公費リスト(0).制度, 1, 2), "生保", "生保以外") & "》"

        Else
            If is公費全月対象(0) Then
                msg = msg & "" & fc.d日付関係.和暦YMD(請求_利用者情報.公費リスト(0).有効期間_開始, False) & " ～ " & fc.d日付関係.和暦YMD(請求_利用者情報.公費リスト(0).有効期間_終了, False) & " 《" & IIf("12" = Mid(請求_利用者情報.公費リスト(0).制度, 1, 2), "生保", "生保以外") & "》"
            Else
                msg = msg & "《公費なし》"
            End If
        End If
        msg = msg & vbCr

        Dim day_list As List(Of c請求_月単位情報.c日割_期間)


        day_list = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.f_Make日割期間(Me.mData.スケジュールデータ.intサービス種類, 請求_利用者情報.保険証情報, 0, 0)

        If Me.mData.スケジュールデータ.Is日割タイプ AndAlso 0 < day_list.Count Then
            msg = msg & " ------------------------------------------------------------------"

            For list_page As Integer = 0 To day_list.Count - 1
                msg = msg & vbCr & String.Format("●日割期間{0}：{1}日～{2}日【{3}日間】", StrConv(CStr(list_page + 1), VbStrConv.Wide), day_list(list_page).開始日付, day_list(list_page).終了日付, day_list(list_page).終了日付 - day_list(list_page).開始日付 + 1) & vbCr
            Next
        End If

        cmsg = New MsgBox_FC(msg, MsgBoxStyle.OkOnly, _
                                 Me.クライアントForm.lblサービス種類タイトル.Text & " (介護保険情報)",
                                 "",
                                 "",
                                 "閉じる",
                                 False)


        cmsg.ShowDialog(Me.クライアントForm)
    End Sub

    Private Sub chk退院時共同指導加算_MouseMove(sender As Object, e As MouseEventArgs)
        DirectCast(sender, Control).Focus()

    End Sub

    ''' <summary>
    ''' The fixed-fee to 日割 change is possible only for an existing monthly balloon, only while the
    ''' month is not flagged 日割, and only when every type-76 row other than 初期加算 and kinds 5, 6 and
    ''' 7 belongs to this schedule's office.
    ''' </summary>
    Private Function f_check月額報酬から日割への変更可能() As Boolean
        If (mIs新規吹き出し) OrElse (データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間) Then
            Return False
        End If
        If Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_76_給付単位_日割有無 Then
            Return False
        End If
        Dim FK_事業所 As String = mData.スケジュールデータ.FK_事業所
        For Each db As c月間DB_データ In Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト
            If db.Intサービス種類 = 76 Then

                If db.対象_7X_初期加算 OrElse fc.ToInt(db.対象_7X_小規模多機能_サービス種別) = 5 Then
                    Continue For
                End If
                If fc.ToInt(db.対象_7X_小規模多機能_サービス種別) = 6 OrElse fc.ToInt(db.対象_7X_小規模多機能_サービス種別) = 7 Then
                    Continue For
                End If
                If db.FK_サービス事業所 <> FK_事業所 Then
                    Return False
                End If
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Splits the month into before, inside and after the chosen 日割 period, gives each own-office
    ''' type-76 row (not 初期加算) the part holding its start day plus the schedule's fee category,
    ''' drops empty parts and stores up to three periods in the month data. Example, 30 days with
    ''' period 11-20: rows on the 12th and 25th give 11-20 and 21-30; a row only on the 15th gives
    ''' 11-20.
    ''' </summary>
    Private Sub s_make全スケジュールを月額報酬から日割へ変更()
        Dim bpc As c月間スケジュール76_定期巡回随時訪問介護看護
        bpc = Me.mData.スケジュールデータ
        If Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_76_給付単位_日割有無 Then
            Exit Sub
        End If

        If Not bpc.Is日割タイプ Then
            Exit Sub
        End If

        Dim c日割数 As Integer
        Dim d_begin_list(3) As Integer
        Dim d_end_list(3) As Integer


        c日割数 = 1

        ' When the period starts on day 1, part 1 runs from 1 to 0 and holds no row.
        d_begin_list(1) = 1
        d_end_list(1) = bpc.日割_サービス開始日付 - 1

        d_begin_list(2) = bpc.日割_サービス開始日付
        d_end_list(2) = bpc.日割_サービス終了日付

        Dim 月末日 As Integer
        月末日 = fc.d日付関係.日付D_Int(Me.請求_利用者情報.請求年月_月末)
        d_begin_list(3) = bpc.日割_サービス終了日付 + 1
        d_end_list(3) = 月末日

        Dim item_count(3) As Integer

        For Each bpc_all As c月間DB_データ In Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト
            With bpc_all
                If .Intサービス種類 = 76 AndAlso bpc.FK_事業所 = .FK_サービス事業所 Then
                    If .対象_7X_初期加算 Then
                        Continue For
                    End If

                    Dim xday As Integer
                    xday = fc.d日付関係.日付D_Int(.サービス開始日時)
                    c日割数 = 1
                    ' Tries parts 1 to 3 in order and stops at the first holding the day; the
                    ' part's count feeds the clean-up below.
                    Do
                        If (d_begin_list(c日割数) <= xday) AndAlso (xday <= d_end_list(c日割数)) Then
                            .対象_XX_日割開始日 = d_begin_list(c日割数)
                            .対象_XX_日割終了日 = d_end_list(c日割数)
                            item_count(c日割数) += 1
                            Exit Do
                        End If
                        c日割数 += 1
                    Loop While (c日割数 <= 3)
                    .対象_76_訪問介護看護_訪問介護看護費区分 = bpc._s訪問介護看護費区分

                End If
            End With
        Next
        With Me.請求_利用者情報._p予定または実績_月単位情報DBデータ
            ' An empty first part moves the others down one slot; an empty third part is cleared,
            ' and when the first was empty too, the moved slot 2 (the old third part) is cleared
            ' as well.
            If 0 = item_count(1) Then
                d_begin_list(1) = d_begin_list(2)
                d_end_list(1) = d_end_list(2)
                d_begin_list(2) = d_begin_list(3)
                d_end_list(2) = d_end_list(3)
                d_begin_list(3) = 0
                d_end_list(3) = 0

            End If
            If 0 = item_count(3) Then
                If 0 = item_count(1) Then
                    d_begin_list(2) = 0
                    d_end_list(2) = 0
                End If
                d_begin_list(3) = 0
                d_end_list(3) = 0
            End If

            .対象_76_給付単位_日割有無 = True
            .対象_76_給付単位_日割1_開始日 = d_begin_list(1)
            .対象_76_給付単位_日割1_開始日 = d_begin_list(1)
            If 0 < d_begin_list(2) Then
                .対象_76_給付単位_日割2_開始日 = d_begin_list(2)
                .対象_76_給付単位_日割2_開始日 = d_begin_list(2)
            End If
            If 0 < d_begin_list(3) Then
                .対象_76_給付単位_日割3_開始日 = d_begin_list(3)
                .対象_76_給付単位_日割3_開始日 = d_begin_list(3)
            End If


        End With

    End Sub

End Class
