' Drives the pop-up editor for one 通所介護 (type 15) schedule entry, working in both monthly and
' weekly modes. The constructor builds the form, fills the 共生型 combo, attaches handlers, wraps the
' schedule in c吹き出し_データ_共通 and loads the month's 〆, bath and function-training records that lock
' parts of the screen. クライアントForm_Myプログラム開始 then calls 初期表示処理, which copies the stored schedule
' into controls, applies facility defaults and finally calls InvokeScreen2Data. After that, each
' control change goes through a handler that may warn about a mismatch with facility settings and
' then calls InvokeScreen2Data. InvokeScreen2Data writes the controls back into the schedule,
' validates it and rebuilds it with units calculated. The flag mIsScreen2Dataの処理中 starts True, so
' events raised during setup are ignored until 初期表示処理 clears it.
Imports jp.or.lanlavik.CodeMasterMedicare
Imports FCLib

''' <summary>
''' Supplies the 通所介護-specific controls to the shared base class c吹き出し_画面_共通 through the overridden
''' 画面_ properties, and holds the facility defaults and record locks that decide which add-ons can
''' be edited.
''' </summary>
Public Class c吹き出し_月間_15_通所介護
    Inherits c吹き出し_画面_共通

    ''' <summary>
    ''' Created in the constructor and released by クライアントForm_Nothing; nearly every member reads
    ''' controls through it, so none of them may run after it has been set to Nothing.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_15_通所介護

    ''' <summary>
    ''' Holds the user info and the current schedule; InvokeScreen2Data replaces its スケジュールデータ with
    ''' a freshly built schedule on every successful pass.
    ''' </summary>
    Public mData As c吹き出し_データ_共通

    ''' <summary>
    ''' Indexed by day of month 1–31 (slot 0 is unused); Createサービス種類別スケジュール picks the care level of
    ''' the service start day from it.
    ''' </summary>
    Dim m要介護度リスト(31) As String
    ''' <summary>
    ''' ReDimmed to 0–31 in the constructor; every slot stays False when the caller passes no
    ''' provision-sheet list. It is handed to 初期表示_共通.
    ''' </summary>
    Dim m提供票日付リスト() As Boolean
    ''' <summary>
    ''' Set to the first day of the billing month in the constructor.
    ''' </summary>
    Dim m対象年月1日 As Date

    ''' <summary>
    ''' Controls whether monthly DB defaults are copied in and whether the new-entry checks in
    ''' 初期表示処理 run.
    ''' </summary>
    Dim mIs新規スケジュール As Boolean

#Region " 開始終了時間、療養通所用有効無効、各種事業所情報のデフォルト値入れ用変数"

    ''' <summary>
    ''' Starts True so that CheckedChanged and similar events fired while the constructor and 初期表示処理
    ''' fill controls do nothing. It also acts as a reentry guard inside InvokeScreen2Data.
    ''' </summary>
    Dim mIsScreen2Dataの処理中 As Boolean = True

    ''' <summary>
    ''' True when the facility's 施設区分 gives priority to the 療養型 type; it forces most add-on defaults
    ''' to "1.なし", disables the bath add-on and clears the 若年性認知症 check.
    ''' </summary>
    Dim m施設区分_優先療養型通所介護_デフォルト値 As Boolean

    ''' <summary>
    ''' Start and end times come from the facility; they are written into the time boxes only when
    ''' they are not a null date.
    ''' </summary>
    Dim m開始時間_デフォルト値 As Date
    Dim m終了時間_デフォルト値 As Date
    ''' <summary>
    ''' The three unit time pairs are written to the time boxes when the matching 単位 radio button
    ''' raises CheckedChanged.
    ''' </summary>
    Dim m単位1_提供時間_開始_デフォルト値 As Date
    Dim m単位1_提供時間_終了_デフォルト値 As Date
    Dim m単位2_提供時間_開始_デフォルト値 As Date
    Dim m単位2_提供時間_終了_デフォルト値 As Date
    Dim m単位3_提供時間_開始_デフォルト値 As Date
    Dim m単位3_提供時間_終了_デフォルト値 As Date
    ''' <summary>
    ''' Only its first character is read: "2" lets check日常生活上の世話 tick the daily-care box for spans
    ''' of nine hours or more.
    ''' </summary>
    Dim m時間延長体制_デフォルト値 As String
    ''' <summary>
    ''' These defaults are compared by their first character against the checked controls in
    ''' クライアントForm_Value_Changed to decide whether to show a mismatch message.
    ''' </summary>
    Dim m個別機能訓練_デフォルト値 As String
    Dim m入浴介助_デフォルト値 As String
    Dim m栄養マネジメント_デフォルト値 As String
    Dim m認知症ケア_デフォルト値 As String
    Dim m口腔機能_デフォルト値 As String

    Dim mサービス提供体制加算 As String
    Dim m認知症加算_デフォルト値 As String
    Dim m中重度者ケア体制加算_デフォルト値 As String
    Dim m個別送迎体制強化加算_デフォルト値 As String
    Dim m入浴介助体制強化加算_デフォルト値 As String
    Dim m生活相談員配置等加算_デフォルト値 As String

    ''' <summary>
    ''' A first character of "1" makes choosing ADL Ⅰ or Ⅱ show a mismatch message.
    ''' </summary>
    Dim mＡＤＬ維持等加算_デフォルト値 As String
    ''' <summary>
    ''' Each 共生型 default is read with ToInt; a value of 1 makes choosing the matching combo item
    ''' show a mismatch message.
    ''' </summary>
    Dim m共生型_生活_デフォルト値 As String
    Dim m共生型_自立_デフォルト値 As String
    Dim m共生型_児童_デフォルト値 As String
    Dim m共生型_デイ_デフォルト値 As String
#End Region

    ''' <summary>
    ''' Per-day arrays 0–31 filled by s_Check通所系_記録関連; a slot is Nothing when that day has no
    ''' record.
    ''' </summary>
    Private m記録_〆() As cデータ_サービス開始終了記録
    Private m記録_入浴介助加算() As cデータ_入浴記録
    ''' <summary>
    ''' These flags are set by s_Check通所系_記録関連 when a relevant day has a record, and 初期表示処理 uses
    ''' them to disable the time inputs, the bath checkbox and the function-training panel.
    ''' </summary>
    Private mIs記録による日付Disable As Boolean
    Private mIs記録による入浴介助加算Disable As Boolean
    Private m記録_機能訓練加算() As cデータ_機能訓練記録01_基本
    Private mIs記録による機能訓練加算Disable As Boolean

    ''' <summary>
    ''' Builds the form and the data wrapper and loads record locks; the form must exist before
    ''' AddHandler_Sub and s_Check通所系_記録関連 run because both touch its controls.
    ''' </summary>
    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール15_通所介護,
                   ByRef riyosyaInf As c請求_利用者情報,
                   ByRef i提供票_日付リスト() As Boolean,
                   ByVal i中山間地域利用者リスト As List(Of String),
                   ByVal iスケジュール内全事業所リスト As List(Of String),
                   ByVal is新規スケジュール As Boolean
                  )

        ' Only the first two characters of the service type are used to filter the facility list
        ' for this pop-up.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_15_通所介護

        Run.SaveクライアントForm = Run.クライアントForm ' 前回のクライアントForm
        Run.クライアントForm = クライアントForm  ' 2回目以降は必ず先にクライアントFormを代入してから、初期表示処理を呼び出す

        ' The combo is filled before AddHandler_Sub, so setting SelectedIndex there does not reach
        ' クライアントForm_cmb共生型_Changed.
        init共生型Combobox()

        AddHandler_Sub()

        ' MyBase.CreateControlList reads the overridden 画面_ properties, which is why the form has
        ' to be assigned first.
        mData = New c吹き出し_データ_共通(MyBase.CreateControlList, riyosyaInf, iスケジュールデータ, Nothing)

        mIs新規スケジュール = is新規スケジュール

        ' The member arrays and flags are passed ByRef, so the shared routine fills them directly;
        ' the calendar control is passed too.
        s_Check通所系_記録関連(riyosyaInf,
                              i提供票_日付リスト,
                              iスケジュールデータ.intサービス種類,
                              iスケジュールデータ.サービス開始_日時,
                              m記録_〆,
                              mIs記録による日付Disable,
                              m記録_入浴介助加算,
                              mIs記録による入浴介助加算Disable,
                              m記録_機能訓練加算,
                              mIs記録による機能訓練加算Disable,
                              クライアントForm.dateカレンダー)

        ' チェック用　中山間地域利用者リスト
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        ' チェック用　スケジュール内全事業所リスト
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト


        ' When a provision-sheet day list is supplied, the days are copied into slots 1–31 and the
        ' calendar is disabled so the days cannot be changed here.
        ReDim m提供票日付リスト(31)
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = False
            For iCnt As Integer = 1 To 31
                m提供票日付リスト(iCnt) = i提供票_日付リスト(iCnt)
            Next
        End If

        ' Copies the care level for each day 1–31, so a schedule built for any day in the month
        ' can look up its own level.
        For iCnt1 As Integer = 1 To 31
            m要介護度リスト(iCnt1) = riyosyaInf.保険証情報.要介護リスト(iCnt1) ' 新しい計画書と要介護度変更
        Next


        m対象年月1日 = riyosyaInf.請求年月_月初
    End Sub

    ''' <summary>
    ''' Each item pairs display text with an inner key: the first key is "1.なし" and the others are
    ''' "2" to "5". InvokeScreen2Data stores the key in _s共生型, and 初期表示処理 maps it back to indexes
    ''' 0–4.
    ''' </summary>
    Private Sub init共生型Combobox()

        With クライアントForm.cmb共生型
            .BeginUpdate()

            .Items.Add(New FCLib.cComboData("1.なし", "1.なし"))
            .Items.Add(New FCLib.cComboData("2.指定生活介護事業所が行う場合", "2"))
            .Items.Add(New FCLib.cComboData("3.指定自立訓練事業所が行う場合", "3"))
            .Items.Add(New FCLib.cComboData("4.指定児童発達支援事業所が行う場合", "4"))
            .Items.Add(New FCLib.cComboData("5.指定放課後等デイサービス事業所が行う場合", "5"))

            .SelectedIndex = 0
            .EndUpdate()
        End With
    End Sub

#Region " 画面項目 "
    ''' <summary>
    ''' The properties in this region let the base class reach this form's controls; several map
    ''' generically numbered controls such as RadioButton395 or Panel8 to their role.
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
    ''' This screen has no start/end date panels, so Nothing is returned for both and the base class
    ''' gets Nothing.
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


    Public Overrides ReadOnly Property 画面_同一建物居住減算 As CheckBox
        Get
            Return クライアントForm.chk同一建物減算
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

    ''' <summary>
    ''' The four service-provision-strengthening options map to RadioButton395, 394, 393 and 91 in
    ''' that order.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし As RadioButton
        Get
            Return クライアントForm.RadioButton395
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ As RadioButton
        Get
            Return クライアントForm.RadioButton394
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ As RadioButton
        Get
            Return クライアントForm.RadioButton393
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.RadioButton91
        End Get
    End Property

    ''' <summary>
    ''' Nothing is returned once the billing year-month reaches the 201604 threshold, which matches
    ''' 初期表示処理 hiding and unchecking RadioButton6 for the same months; earlier months get the
    ''' control.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ As RadioButton
        Get
            ' If the data wrapper or user info is not yet set, for example while the constructor
            ' builds the control list, the control is returned without the month check.
            If mData IsNot Nothing AndAlso mData.請求_利用者情報 IsNot Nothing Then
                If fc.d日付関係.西暦YM_Int(mData.請求_利用者情報.請求年月_月初) >= 201604 Then
                    Return Nothing
                End If
            End If
            Return クライアントForm.RadioButton6
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
        Get
            Return クライアントForm.Panel8
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域利用者 As CheckBox
        Get
            Return クライアントForm.CheckBox4
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As RadioButton
        Get
            Return クライアントForm.RadioButton1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As RadioButton
        Get
            Return クライアントForm.RadioButton2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As RadioButton
        Get
            Return クライアントForm.RadioButton4
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As RadioButton
        Get
            Return クライアントForm.RadioButton5

        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ As RadioButton
        Get
            Return クライアントForm.rb処遇改善加算Ⅴ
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


    Public Overrides ReadOnly Property 画面_通所_送迎減算_なし As RadioButton
        Get
            Return クライアントForm.radio送迎減算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_通所_送迎減算_送迎 As RadioButton
        Get
            Return クライアントForm.radio送迎減算_送迎
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_通所_送迎減算_迎えのみ As RadioButton
        Get
            Return クライアントForm.radio送迎減算_迎えのみ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_通所_送迎減算_送りのみ As RadioButton
        Get
            Return クライアントForm.radio送迎減算_送りのみ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_生活相談員配置等加算 As CheckBox
        Get
            Return クライアントForm.chk生活相談員配置等加算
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

#End Region
    ''' <summary>
    ''' Reads the weekday string from the current schedule cast to the type-15 class, so the cast
    ''' fails if another schedule type was stored.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return (CType(mData.スケジュールデータ, c月間スケジュール15_通所介護))._週間データ用_曜日
        End Get
    End Property


    ''' <summary>
    ''' Builds a new type-15 schedule for the given start and end, copying the add-on flags from the
    ''' current schedule and taking the shared add-ons from base-class properties.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim schedule As c月間スケジュール15_通所介護 = Nothing
        Dim cnt要介護度 As String
        Dim schedule15 As c月間スケジュール15_通所介護 = CType(mData.スケジュールデータ, c月間スケジュール15_通所介護)
        ' The care level is taken for the start day; for example, a start on the 2nd reads
        ' m要介護度リスト(2).
        cnt要介護度 = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))

        schedule = New c月間スケジュール15_通所介護(
                        ToInt(schedule15.サービス種類),
                        True,
                        schedule15.更新キー,
                        jjV2,
                        mData.請求_利用者情報.公費リスト,
                        サービス開始日時,
                        サービス終了日時,
                        cnt要介護度,
                        schedule15._s有無_日常生活上の世話,
                        schedule15._s有無_入浴介助,
                        schedule15._s有無_機能訓練,
                        schedule15._s有無_栄養マネジメント,
                        schedule15._s有無_口腔機能向上,
                        schedule15._s有無_認知症加算,
                        schedule15._s有無_中重度者ケア体制加算,
                        schedule15._s有無_個別送迎体制強化加算,
                        schedule15._s有無_入浴介助体制強化加算,
                        schedule15.対象_XX_減算指定,
                        schedule15.対象_XX_サービス提供体制強化,
                        schedule15.Is中山間地域_利用者加算,
                        schedule15.Is若年性認知症利用者受入加算,
                        加算_通所_送迎減算,
                        加算_介護職員処遇改善加算,
                        加算_生活相談員配置等加算,
                        加算_生活機能向上連携加算,
                        加算_栄養スクリーニング加算,
                        schedule15._sADL維持等加算,
                        schedule15._sADL維持等加算_摘要_ADL値,
                        schedule15._sADL維持等加算_摘要_ADL値測定日,
                        schedule15._s共生型,
                        加算_同一建物居住減算,
                        schedule15.FK_サテライト,
                        加算_介護職員等特定処遇改善加算,
                        Nothing
                        )
        Return schedule
    End Function


    ''' <summary>
    ''' The controls are initialised first, the calendar is shown only in monthly mode, and 初期表示処理
    ''' then loads values into the prepared controls.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            InitContorols()

            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                InitControls_週間()
            Else
                .dateカレンダー.Visible = True
            End If
        End With

        Me.初期表示処理()
    End Sub


    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub


    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Windows.Forms.Form
        Return Me.クライアントForm
    End Function

    ''' <summary>
    ''' Rejects the data when the 処遇改善 value is unset or the 特定処遇改善 requirements fail; only data
    ''' that passes has its ADL measurement date written back to the schedule.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        If Me.is介護職員処遇改善加算_算定値_未設定 Then
            Return False
        ElseIf Me.is介護職員等特定処遇改善加算_算定要件NG Then
            Return False
        End If

        s_setADL維持等加算_測定日()

        Return True
    End Function


    ''' <summary>
    ''' Compares checked add-ons against the facility settings for the billing month and adds one
    ''' message to errItems for each conflict; IsOK stays True only when none are found.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

        ' errItems is always replaced with a new list, so anything the caller passed in is
        ' discarded.
        errItems = New List(Of String)
        Dim IsOK As Boolean = True

        Dim msg As String = "減算指定"

        With CType(Me.mData.スケジュールデータ, c月間スケジュール15_通所介護)
            Dim サービス種類 As Integer = Me.mData.スケジュールデータ.intサービス種類
            Dim 西暦月 As Integer = d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初)

            With iキャッシュ_データ
                ' For a 療養型 priority facility only the two strengthening add-ons are checked;
                ' every other facility has its function-training, bath, nutrition, oral, dementia
                ' and moderate-to-severe care add-ons checked instead.
                If .詳細_通所介護_施設区分_優先_療養型通所介護 Then
                    ' is初期値を優先する:=False asks for the facility's own setting rather than an initial
                    ' value; the add-on counts as a conflict only when that setting is "なし" and
                    ' the box is ticked.
                    If Isなし(.f_Get事象優先_事業所体制_通所介護_個別送迎体制強化加算(サービス種類, 西暦月, is初期値を優先する:=False)) Then
                        If クライアントForm.chk個別送迎体制強化加算.Checked Then
                            errItems.Add(Edit事業所プロパティMsg(クライアントForm.chk個別送迎体制強化加算.Text, "なし"))
                            IsOK = False
                        End If
                    End If

                    If Isなし(.f_Get事象優先_事業所体制_通所介護_入浴介助体制強化加算(サービス種類, 西暦月, is初期値を優先する:=False)) Then
                        If クライアントForm.chk入浴介助体制強化加算.Checked Then
                            errItems.Add(Edit事業所プロパティMsg(クライアントForm.chk入浴介助体制強化加算.Text, "なし"))
                            IsOK = False
                        End If
                    End If

                Else

                    If Isなし(.f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(サービス種類, 西暦月, is初期値を優先する:=False)) Then
                        ' Any of the three function-training levels counts as checked.
                        If クライアントForm.radio個別機能訓練加算_Ⅰ.Checked OrElse クライアントForm.radio個別機能訓練加算_Ⅱ.Checked OrElse クライアントForm.radio個別機能訓練加算_ⅠとⅡ.Checked Then
                            errItems.Add(Edit事業所プロパティMsg("個別機能訓練加算", "なし"))
                            IsOK = False
                        End If
                    End If

                    If Isなし(.f_Get事象優先_事業所体制_通所系_入浴介助体制(サービス種類, 西暦月, is初期値を優先する:=False)) Then
                        If クライアントForm.chk入浴介助加算.Checked Then
                            errItems.Add(Edit事業所プロパティMsg("入浴介助加算", "なし"))
                            IsOK = False
                        End If
                    End If

                    If Isなし(.f_Get事象優先_事業所体制_通所系_栄養改善体制(サービス種類, 西暦月, is初期値を優先する:=False)) Then
                        If クライアントForm.chk栄養マネジメント加算.Checked Then
                            errItems.Add(Edit事業所プロパティMsg("栄養改善加算", "なし"))
                            IsOK = False
                        End If
                    End If

                    If Isなし(.f_Get事象優先_事業所体制_通所系_口腔機能改善体制(サービス種類, 西暦月, is初期値を優先する:=False)) Then
                        If クライアントForm.chk口腔機能向上加算.Checked Then
                            errItems.Add(Edit事業所プロパティMsg("口腔機能向上加算", "なし"))
                            IsOK = False
                        End If
                    End If


                    If Isなし(.f_Get事象優先_事業所体制_通所介護_認知症加算(サービス種類, 西暦月, is初期値を優先する:=False)) Then
                        If クライアントForm.chk認知症加算.Checked Then
                            errItems.Add(Edit事業所プロパティMsg(クライアントForm.chk認知症加算.Text, "なし"))
                            IsOK = False
                        End If
                    End If
                    If Isなし(.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(サービス種類, 西暦月, is初期値を優先する:=False)) Then
                        If クライアントForm.chk中重度者ケア体制加算.Checked Then
                            errItems.Add(Edit事業所プロパティMsg(クライアントForm.chk中重度者ケア体制加算.Text, "なし"))
                            IsOK = False
                        End If
                    End If
                End If

            End With
        End With

        Return IsOK
    End Function

    ''' <summary>
    ''' Loads the stored schedule into the controls, applies facility defaults and record locks,
    ''' then turns on live recalculation. It runs while mIsScreen2Dataの処理中 is still True, so the
    ''' value assignments here do not trigger handler work.
    ''' </summary>
    Public Sub 初期表示処理()

        With クライアントForm
            ' The ADL entry fields start hidden; クライアントForm_事業所選択後のデフォルト値を設定 shows them only for
            ' results on the company's own facility, and later Visible checks depend on that.
            .cmbサテライト情報.Enabled = False
            .lbl施設等の区分.Text = ""
            .lblADL値.Visible = False
            .txtADL維持等加算_摘要.Visible = False
            .lblADL値測定日.Visible = False
            .dateADL維持等加算_ADL測定日.Visible = False

            Dim schedule As c月間スケジュール15_通所介護 = CType(mData.スケジュールデータ, c月間スケジュール15_通所介護)
            If "" <> schedule.FK_事業所 Then
                Dim jjV2 As cCashJigyosyo

                ' Loads cached facility info by the schedule's facility key; a facility is fetched
                ' only when the key is non-empty.
                jjV2 = mCashManager.Get_サービス事業所情報_PK_Key(schedule.FK_事業所)

                クライアントForm_事業所選択後のデフォルト値を設定(jjV2)

                .lbl施設等の区分.Text = jjV2.詳細_通所介護_施設区分(mData.請求_利用者情報.請求年月_月初, True)

                cデータ_サテライト情報.makeItemsサテライト情報(
                                クライアントForm.cmbサテライト情報,
                                jjV2.PK_サービス事業者,
                                Left(Me.mData.スケジュールデータ.サービス種類, 2))
                ' The satellite list is rebuilt for this facility and service-type prefix before
                ' the stored satellite key is selected.
                .cmbサテライト情報.SelectedValue = schedule.FK_サテライト
            Else

                ' With no facility, the unit radio buttons are set up with no times.
                c吹き出し_月間_16_通所リハ.Set単位別提供時間(.radio単位1_提供時間, .radio単位2_提供時間, .radio単位3_提供時間,
                   Nothing, Nothing, Nothing, Nothing, Nothing, Nothing,
                   schedule.intサービス種類, "", "")

            End If

            クライアントForm.cmb共生型.SelectedIndex = 0
            ' An empty stored value keeps index 0; otherwise the leading number 1–5 selects index
            ' 0–4, and other values leave index 0.
            If schedule._s共生型 <> String.Empty Then
                Select Case ToInt(schedule._s共生型)
                    Case 1 ' なし
                        クライアントForm.cmb共生型.SelectedIndex = 0
                    Case 2  ' 生活介護
                        クライアントForm.cmb共生型.SelectedIndex = 1
                    Case 3  '自立訓練
                        クライアントForm.cmb共生型.SelectedIndex = 2
                    Case 4 ' 児童発達支援 
                        クライアントForm.cmb共生型.SelectedIndex = 3
                    Case 5  '放課後等デイサービス事業所
                        クライアントForm.cmb共生型.SelectedIndex = 4
                End Select
            End If

            ' Stored flags are strings whose first character carries the code, such as "2.あり", so
            ' only that first character is compared.
            .chk日常生活上の世話.Checked = ("2" = Mid(schedule._s有無_日常生活上の世話, 1, 1))

            クライアントForm.radio個別機能訓練加算_なし.Checked = True
            .radio個別機能訓練加算_Ⅰ.Checked = ("3" = Mid(schedule._s有無_機能訓練, 1, 1))
            .radio個別機能訓練加算_Ⅱ.Checked = ("4" = Mid(schedule._s有無_機能訓練, 1, 1))
            .radio個別機能訓練加算_ⅠとⅡ.Checked = ("5" = Mid(schedule._s有無_機能訓練, 1, 1))

            .chk入浴介助加算.Checked = ("2" = Mid(schedule._s有無_入浴介助, 1, 1))

            .chk栄養マネジメント加算.Checked = ("2" = Mid(schedule._s有無_栄養マネジメント, 1, 1))

            .chk口腔機能向上加算.Checked = ("2" = Mid(schedule._s有無_口腔機能向上, 1, 1))

            ToRadioButton_なし_Ⅰ_Ⅱ(.radioADL維持等加算_なし, .radioADL維持等加算_Ⅰ, .radioADL維持等加算_Ⅱ, schedule._sADL維持等加算)
            ' The ADL note and date are filled only when the fields are visible; otherwise they
            ' are cleared so hidden values are not kept.
            If .txtADL維持等加算_摘要.Visible Then
                .txtADL維持等加算_摘要.Text = schedule._sADL維持等加算_摘要_ADL値
                .dateADL維持等加算_ADL測定日._My日付 = schedule._sADL維持等加算_摘要_ADL値測定日
                .dateADL維持等加算_ADL測定日._Myデフォルト年月 = Me.請求_利用者情報.請求年月_月初
            Else
                .txtADL維持等加算_摘要.Text = ""
                .dateADL維持等加算_ADL測定日._My日付 = Nothing
            End If


            .chk認知症加算.Checked = Isあり(schedule._s有無_認知症加算)

            .chk中重度者ケア体制加算.Checked = Isあり(schedule._s有無_中重度者ケア体制加算)
            ' From the 201604 threshold on, the two strengthening checkboxes and RadioButton6 are
            ' unchecked, disabled and hidden; earlier months load the stored values.
            If fc.d日付関係.西暦YM_Int(mData.請求_利用者情報.請求年月_月初) >= 201604 Then
                .chk個別送迎体制強化加算.Checked = False
                .chk個別送迎体制強化加算.Enabled = False
                .chk個別送迎体制強化加算.Visible = False

                .chk入浴介助体制強化加算.Checked = False
                .chk入浴介助体制強化加算.Enabled = False
                .chk入浴介助体制強化加算.Visible = False

                .RadioButton6.Checked = False
                .RadioButton6.Enabled = False
                .RadioButton6.Visible = False
            Else
                .chk個別送迎体制強化加算.Checked = Isあり(schedule._s有無_個別送迎体制強化加算)

                .chk入浴介助体制強化加算.Checked = Isあり(schedule._s有無_入浴介助体制強化加算)
            End If

            ' For a new monthly entry with a facility, ADL values are copied from the first
            ' matching monthly DB record.
            If "" <> schedule.FK_事業所 Then
                s_set新規吹き出し_月単位情報_デフォルト値()
            End If

            Me.初期表示_共通(m提供票日付リスト)

            ' クライアントフォームMyプログラム_開始処理の中で、以下の処理が入っていたが、これをなくしたためいれたもの
            mIsScreen2Dataの処理中 = False
            InvokeScreen2Data()

            ' In service-provision mode a new entry gets the daily-care box recomputed from the
            ' current times.
            If fc.Isサービス提供モード Then
                If mIs新規スケジュール Then
                    check日常生活上の世話()
                End If
            End If


            ' ----- 各種セーブ、取得、他システム用 -----
            s_set療養通所事業所のための有効無効()


            ' Bath is locked either by an existing bath record or by the 療養型 priority.
            Dim b入浴介助加算無効状態 As Boolean
            b入浴介助加算無効状態 = (mIs記録による入浴介助加算Disable OrElse m施設区分_優先療養型通所介護_デフォルト値)
            .chk入浴介助加算.Enabled = Not (b入浴介助加算無効状態)

            ' Disabling the whole panel also prevents choosing なし while a training record exists.
            .Panel3.Enabled = Not (mIs記録による機能訓練加算Disable) ' 機能訓練なしも選択不可にする。

            ' 時間も大丈夫か。
            .time開始時間.Enabled = Not (mIs記録による日付Disable)
            .time終了時間.Enabled = Not (mIs記録による日付Disable)
            .Panel7.Enabled = Not (mIs記録による日付Disable)
            .chk日常生活上の世話.Enabled = Not (mIs記録による日付Disable)

            ' Calling the change handler directly for the checked level shows the
            ' facility-mismatch message for new entries; the dementia add-on is then cleared, and
            ' that change raises its own handler and a recalculation.
            If fc.Isサービス提供モード AndAlso mIs新規スケジュール Then
                If .radio個別機能訓練加算_Ⅰ.Checked Then
                    クライアントForm_Value_Changed(.radio個別機能訓練加算_Ⅰ, EventArgs.Empty)
                ElseIf .radio個別機能訓練加算_Ⅱ.Checked Then
                    クライアントForm_Value_Changed(.radio個別機能訓練加算_Ⅱ, EventArgs.Empty)
                ElseIf .radio個別機能訓練加算_ⅠとⅡ.Checked Then
                    クライアントForm_Value_Changed(.radio個別機能訓練加算_ⅠとⅡ, EventArgs.Empty)
                End If
                .chk認知症加算.Checked = False
            End If

        End With
        ' Refreshes the facility list once the screen state is final.
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Copies control state into the schedule, validates it, and either shows the first error or
    ''' rebuilds the schedule with units calculated. It always returns True.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean

        ' Guards against reentry, because control updates made while recalculating raise events
        ' that call back here.
        If mIsScreen2Dataの処理中 Then Return True

        mIsScreen2Dataの処理中 = True

        ' 療養通所の場合、モードに関係なく若年性認知症加算を無効にする。普区分の場合は消さない。
        If m施設区分_優先療養型通所介護_デフォルト値 Then
            画面_若年性認知症利用者受入加算.Checked = False
        End If
        ' The base processing runs after the 療養型 check clears 若年性認知症 and before this type's own
        ' fields are read.
        MyBase.InvokeScreen2Data()

        Dim s開始時間 As String = ""
        Dim sサービス種類 As String
        Dim s終了時間 As String = ""

        sサービス種類 = ""

        With CType(mData.スケジュールデータ, c月間スケジュール15_通所介護)
            ' Each local starts at its "none" code, so an unchecked control is stored as 1.なし or
            ' 1.非該当.
            Dim s日常生活上の世話 = "1.なし"
            Dim s栄養マネジメント = "1.非該当"
            Dim s口腔機能向上 = "1.非該当"
            Dim sサービスコード = ""
            Dim s機能訓練加算 As String = "1.なし"
            Dim s認知症加算 = "1.なし"
            Dim s入浴介助加算 As String = "1.なし"
            Dim s中重度者ケア体制加算 As String = "1.なし"
            Dim s個別送迎体制強化加算 As String = "1.なし"
            Dim s入浴介助体制強化加算 As String = "1.なし"
            Dim s_ADL維持等加算 As String = "1.なし"
            Dim s_ADL維持等加算_摘要_ADL値 As String = ""
            Dim sED_ADL維持等加算_摘要_ADL値測定日 As Date
            Dim s共生型 As String = "1.なし"
            With クライアントForm
                ' OK is disabled at the start of each pass and is not re-enabled in this method.
                .btnOK.Enabled = False

                If .chk日常生活上の世話.Checked Then
                    s日常生活上の世話 = "2.あり"
                End If
                ' The radio buttons are exclusive, so at most one of these three assignments
                ' applies; if none is checked the value stays "1.なし".
                If .radio個別機能訓練加算_Ⅰ.Checked Then
                    s機能訓練加算 = "3.加算Ⅰ"
                End If
                If .radio個別機能訓練加算_Ⅱ.Checked Then
                    s機能訓練加算 = "4.加算Ⅱ"
                End If
                If .radio個別機能訓練加算_ⅠとⅡ.Checked Then
                    s機能訓練加算 = "5.加算ⅠとⅡ"
                End If

                If .chk入浴介助加算.Checked Then
                    s入浴介助加算 = "2.あり"
                End If
                If .chk栄養マネジメント加算.Checked Then
                    s栄養マネジメント = "2.該当"
                End If
                If .chk口腔機能向上加算.Checked Then
                    s口腔機能向上 = "2.該当"
                End If
                ' A time box that does not parse as a time leaves an empty string.
                If IsDate(.time開始時間.Text) Then
                    s開始時間 = 画面_text開始時間.Text
                End If
                If IsDate(.time終了時間.Text) Then
                    s終了時間 = 画面_text終了時間.Text
                End If

                s認知症加算 = FromCheckBox_あり(.chk認知症加算)
                s中重度者ケア体制加算 = FromCheckBox_あり(.chk中重度者ケア体制加算)
                s個別送迎体制強化加算 = FromCheckBox_あり(.chk個別送迎体制強化加算)
                s入浴介助体制強化加算 = FromCheckBox_あり(.chk入浴介助体制強化加算)

                s_ADL維持等加算 = FromRadioButton_なし_Ⅰ_Ⅱ(.radioADL維持等加算_なし, .radioADL維持等加算_Ⅰ, .radioADL維持等加算_Ⅱ)
                If .txtADL維持等加算_摘要.Visible Then
                    s_ADL維持等加算_摘要_ADL値 = .txtADL維持等加算_摘要.Text
                End If

                ' The measurement date is copied only when the field is visible and not a null
                ' date; otherwise the local keeps its default Date value.
                If .dateADL維持等加算_ADL測定日.Visible Then
                    If Not isNullDate(.dateADL維持等加算_ADL測定日._My日付) Then
                        sED_ADL維持等加算_摘要_ADL値測定日 = .dateADL維持等加算_ADL測定日._My日付
                    End If
                End If
                ' The combo's inner key, not its display text, is what gets stored.
                If .cmb共生型.SelectedItem IsNot Nothing Then
                    s共生型 = CType(.cmb共生型.SelectedItem, cComboData).内部キー
                End If

            End With

            ' The schedule is updated before validation, so the values are stored even when an
            ' error message is shown.
            ._s有無_日常生活上の世話 = s日常生活上の世話
            ._s有無_機能訓練 = s機能訓練加算
            ._s有無_入浴介助 = s入浴介助加算
            ._s有無_栄養マネジメント = s栄養マネジメント
            ._s有無_口腔機能向上 = s口腔機能向上
            ._sADL維持等加算 = s_ADL維持等加算
            ._sADL維持等加算_摘要_ADL値 = s_ADL維持等加算_摘要_ADL値
            ._sADL維持等加算_摘要_ADL値測定日 = sED_ADL維持等加算_摘要_ADL値測定日
            ._s共生型 = s共生型

            ._s有無_認知症加算 = s認知症加算
            ._s有無_中重度者ケア体制加算 = s中重度者ケア体制加算
            ._s有無_個別送迎体制強化加算 = s個別送迎体制強化加算
            ._s有無_入浴介助体制強化加算 = s入浴介助体制強化加算

            ' The service code is cleared here; a code is produced only by the rebuild in the
            ' success branch.
            .サービスコード = sサービスコード
            Dim msg As String = ""

            If "" = msg Then
                ' The overlap check uses the schedule's current service type, facility and
                ' start/end times; a non-empty reply becomes the error message.
                msg = Is通所系スケジュールの時間重複チェックOK(mData.スケジュールデータ.サービス種類,
                                                     mData.スケジュールデータ.FK_事業所,
                                                     mData.スケジュールデータ.サービス開始_日時,
                                                     mData.スケジュールデータ.サービス終了_日時)
                If "" <> msg Then
                    msg = "スケジュール重複あり - " & msg
                End If
            End If
            If "" = msg Then
                ' An ADL add-on whose leading number is 3 or more needs a visible, non-empty ADL
                ' note.
                If 3 <= ToInt(._sADL維持等加算) Then
                    If クライアントForm.txtADL維持等加算_摘要.Visible AndAlso "" = ._sADL維持等加算_摘要_ADL値 Then
                        msg = "ADL値（摘要）を入力してください。  " & msg
                    End If
                End If
            End If
            If "" = msg Then

                ' The note must not exceed 100: "120" fails, while "100" passes.
                If クライアントForm.txtADL維持等加算_摘要.Visible AndAlso Not String.IsNullOrEmpty(._sADL維持等加算_摘要_ADL値) AndAlso 100 < ToInt(._sADL維持等加算_摘要_ADL値) Then
                    msg = "ADL値（摘要）は最大100まで入力可能です。  " & msg
                End If

            End If

            ' On error the message is stored on the schedule and shown, and the unit label is
            ' blanked so no stale count stays on screen.
            If msg <> "" Then
                .ErrMsg = msg

                With クライアントForm
                    .lblMsg.Text = msg
                    .lbl単位数.Text = ""
                    .picタイトル.Refresh()
                End With
            Else

                ' On success the schedule is rebuilt with units calculated, and the satellite
                ' selected in the combo is written onto the new object.
                mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
                mData.スケジュールデータ.FK_サテライト = selectedValueCmbサテライト情報(クライアントForm.cmbサテライト情報)
            End If
        End With

        mIsScreen2Dataの処理中 = False
        Return True
    End Function

    ''' <summary>
    ''' The sender decides which unit's default start/end times go into the time boxes. Checked is
    ''' not tested, so the handler runs on any CheckedChanged of these buttons.
    ''' </summary>
    Private Sub クライアントForm_単位別サービス提供時間Click(sender As Object, e As EventArgs)

        With クライアントForm
            If sender.Equals(.radio単位1_提供時間) Then
                .time開始時間.Text = fc.d日付関係.時間HM(m単位1_提供時間_開始_デフォルト値)
                .time終了時間.Text = fc.d日付関係.時間HM(m単位1_提供時間_終了_デフォルト値)
            End If
            If sender.Equals(.radio単位2_提供時間) Then
                .time開始時間.Text = fc.d日付関係.時間HM(m単位2_提供時間_開始_デフォルト値)
                .time終了時間.Text = fc.d日付関係.時間HM(m単位2_提供時間_終了_デフォルト値)
            End If
            If sender.Equals(.radio単位3_提供時間) Then
                .time開始時間.Text = fc.d日付関係.時間HM(m単位3_提供時間_開始_デフォルト値)
                .time終了時間.Text = fc.d日付関係.時間HM(m単位3_提供時間_終了_デフォルト値)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Writes the visible, non-null ADL measurement date into the schedule, or a cleared Date
    ''' otherwise; IsDataOK calls it just before accepting.
    ''' </summary>
    Private Sub s_setADL維持等加算_測定日()
        Dim w測定日 As Date
        With クライアントForm
            w測定日 = Nothing
            If .dateADL維持等加算_ADL測定日.Visible Then
                If Not isNullDate(.dateADL維持等加算_ADL測定日._My日付) Then
                    w測定日 = .dateADL維持等加算_ADL測定日._My日付
                End If
            End If
            CType(mData.スケジュールデータ, c月間スケジュール15_通所介護)._sADL維持等加算_摘要_ADL値測定日 = w測定日
        End With
    End Sub

    ''' <summary>
    ''' Caches the facility's times and add-on defaults for the billing month, sets satellite and
    ''' unit options, and decides ADL visibility. Only when live recalculation is on does it also
    ''' push those defaults into the checkboxes and time boxes.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim schedule As c月間スケジュール15_通所介護 = CType(Me.mData.スケジュールデータ, c月間スケジュール15_通所介護)
        Dim サービス種類 As Integer = schedule.intサービス種類
        Dim 西暦月 As Integer = fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初)

        cデータ_サテライト情報.makeItemsサテライト情報(クライアントForm.cmbサテライト情報, jjV2.PK_サービス事業者, Left(mData.スケジュールデータ.サービス種類, 2))
        ' This flag is set first because later code in this method and s_set療養通所事業所のための有効無効 depend
        ' on it.
        m施設区分_優先療養型通所介護_デフォルト値 = jjV2.詳細_通所介護_施設区分_優先_療養型通所介護

        m開始時間_デフォルト値 = jjV2.詳細_通所介護_開始時間
        m終了時間_デフォルト値 = jjV2.詳細_通所介護_終了時間
        m単位1_提供時間_開始_デフォルト値 = jjV2.詳細_通所介護_単位1_開始時間
        m単位1_提供時間_終了_デフォルト値 = jjV2.詳細_通所介護_単位1_終了時間
        m単位2_提供時間_開始_デフォルト値 = jjV2.詳細_通所介護_単位2_開始時間
        m単位2_提供時間_終了_デフォルト値 = jjV2.詳細_通所介護_単位2_終了時間
        m単位3_提供時間_開始_デフォルト値 = jjV2.詳細_通所介護_単位3_開始時間
        m単位3_提供時間_終了_デフォルト値 = jjV2.詳細_通所介護_単位3_終了時間

        ' The schedule's current start/end times are passed along with the three unit time pairs.
        c吹き出し_月間_16_通所リハ.Set単位別提供時間(クライアントForm.radio単位1_提供時間, クライアントForm.radio単位2_提供時間, クライアントForm.radio単位3_提供時間,
                       m単位1_提供時間_開始_デフォルト値, m単位1_提供時間_終了_デフォルト値,
                       m単位2_提供時間_開始_デフォルト値, m単位2_提供時間_終了_デフォルト値,
                       m単位3_提供時間_開始_デフォルト値, m単位3_提供時間_終了_デフォルト値,
                       サービス種類,
                       d日付関係.時間HM(schedule.サービス開始_日時), d日付関係.時間HM(schedule.サービス終了_日時))

        m時間延長体制_デフォルト値 = jjV2.f_Get事象優先_事業所体制_通所系_時間延長体制(サービス種類, 西暦月)
        With クライアントForm
            .lbl施設等の区分.Text = jjV2.詳細_通所介護_施設区分(mData.請求_利用者情報.請求年月_月初, True)

            ' This branch runs only when the facility equals the company's own facility for this
            ' service type after authentication.
            If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(ToInt(schedule.サービス種類)) AndAlso
                jjV2.PK_サービス事業者 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(ToInt(schedule.サービス種類)) Then

                Dim job計算年月日 As Date
                Dim is事業所情報比較時に自社 As Boolean

                job計算年月日 = schedule.サービス開始_日時
                is事業所情報比較時に自社 = False
                ' In weekly mode, or when the schedule start or end is null, the billing month's
                ' first day is used as the reference date and the own-company comparison flag is
                ' set.
                If データ_週間or月間 = en.吹き出し_週間or月間.週間 OrElse isNull_YMD_WeekYMD(schedule.サービス開始_日時) OrElse
                    isNull_YMD_WeekYMD(schedule.サービス終了_日時) Then
                    is事業所情報比較時に自社 = True
                    job計算年月日 = mData.請求_利用者情報.請求年月_月初
                End If

                If "1" <> Mid(mCashManager.GetJissekiJisyo_Inf_職員欠員(ToInt(schedule.サービス種類), is事業所情報比較時に自社, job計算年月日), 1, 1) Then
                End If

            End If

            m個別機能訓練_デフォルト値 = jjV2.詳細_通所介護_機能訓練体制
            m入浴介助_デフォルト値 = jjV2.詳細_通所介護_入浴介助
            m認知症ケア_デフォルト値 = jjV2.詳細_通所介護_若年性認知症利用者受入加算
            m栄養マネジメント_デフォルト値 = jjV2.詳細_通所介護_栄養マネジメント体制
            m口腔機能_デフォルト値 = jjV2.詳細_通所介護_口腔機能
            ' Passing True asks for the setting resolved with the initial value preferred, unlike
            ' the property check, which passes False.
            m認知症加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_通所介護_認知症加算(サービス種類, 西暦月, True)
            m中重度者ケア体制加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(サービス種類, 西暦月, True)
            m個別送迎体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_通所介護_個別送迎体制強化加算(サービス種類, 西暦月, True)
            m入浴介助体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_通所介護_入浴介助体制強化加算(サービス種類, 西暦月, True)
            m生活相談員配置等加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_生活相談員配置等加算(サービス種類.ToString)
            mＡＤＬ維持等加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_ＡＤＬ維持等加算(サービス種類.ToString)

            m共生型_生活_デフォルト値 = jjV2.f_Get事象優先_事業所体制_共生型_生活介護事業所(サービス種類.ToString)
            m共生型_自立_デフォルト値 = jjV2.f_Get事象優先_事業所体制_共生型_自立訓練事業所(サービス種類.ToString)
            m共生型_児童_デフォルト値 = jjV2.f_Get事象優先_事業所体制_共生型_児童発達支援事業所(サービス種類.ToString)
            m共生型_デイ_デフォルト値 = jjV2.f_Get事象優先_事業所体制_共生型_放課後等デイサービス事業所(サービス種類.ToString)

            ' 施設区分_優先_療養型通所介護_療養の場合、
            If m施設区分_優先療養型通所介護_デフォルト値 Then
                m個別機能訓練_デフォルト値 = "1.なし"
                m入浴介助_デフォルト値 = "1.なし"
                m認知症ケア_デフォルト値 = "1.なし"
                m栄養マネジメント_デフォルト値 = "1.なし"
                m口腔機能_デフォルト値 = "1.なし"
                m認知症加算_デフォルト値 = "1.なし"
                m中重度者ケア体制加算_デフォルト値 = "1.なし"
                m生活相談員配置等加算_デフォルト値 = "1.なし"
                mＡＤＬ維持等加算_デフォルト値 = "1.なし"
            Else
                m個別送迎体制強化加算_デフォルト値 = "1.なし"
                m入浴介助体制強化加算_デフォルト値 = "1.なし"
            End If

            Dim bis事業所情報が自社 As Boolean
            ' ADL note and date inputs are shown only for result data on the company's own
            ' facility.
            bis事業所情報が自社 = mCashManager.mJisyaJoho.Is自社_サービス提供事業所(schedule.intサービス種類, jjV2.PK_サービス事業者)
            If _Is実績 AndAlso bis事業所情報が自社 Then
                .lblADL値.Visible = True
                .txtADL維持等加算_摘要.Visible = True
                .lblADL値測定日.Visible = True
                .dateADL維持等加算_ADL測定日.Visible = True
            Else
                .lblADL値.Visible = False
                .txtADL維持等加算_摘要.Visible = False
                .lblADL値測定日.Visible = False
                .dateADL維持等加算_ADL測定日.Visible = False
            End If

            ' During initial display the routine stops here, so the stored schedule values loaded
            ' by 初期表示処理 are not overwritten by facility defaults.
            If mIsScreen2Dataの処理中 Then
                Exit Sub
            End If

            s_set新規吹き出し_月単位情報_デフォルト値()

            ' 他のデフォルトセット後でないと、他のデフォルトセットの条件に関係するため、後にする
            Dim s個別機能訓練加算 As Integer
            Dim s入浴介助 As Boolean
            Dim s栄養マネジメント As Boolean
            Dim s口腔機能 As Boolean
            Dim s若年性認知症 As Boolean

            ' The lock state and daily-care check run before the add-on defaults are computed,
            ' because they depend on the time and facility state just set.
            s_set療養通所事業所のための有効無効()

            check日常生活上の世話()
            ' A facility default of 3 or more is replaced by the configured initial value in
            ' service-provision mode or for the company's own facility; for example a facility
            ' "3.加算Ⅰ" becomes whatever the initial setting holds.
            s個別機能訓練加算 = ToInt(m個別機能訓練_デフォルト値)
            If 3 <= s個別機能訓練加算 Then
                If fc.Isサービス提供モード OrElse bis事業所情報が自社 Then
                    s個別機能訓練加算 = ToInt(mCashManager.m初期値情報.val対象_15_個別機能訓練加算)
                End If
            End If

            ' Each boolean add-on is on only when the facility default leads with 2, and is then
            ' re-checked against the initial settings under the same mode/own-company condition.
            s入浴介助 = (2 = ToInt(m入浴介助_デフォルト値))
            If s入浴介助 Then
                If fc.Isサービス提供モード OrElse bis事業所情報が自社 Then
                    s入浴介助 = (2 = ToInt(mCashManager.m初期値情報.val対象_15_入浴介助加算))
                End If
            End If
            s栄養マネジメント = (2 = ToInt(m栄養マネジメント_デフォルト値))
            If s栄養マネジメント Then
                If fc.Isサービス提供モード OrElse bis事業所情報が自社 Then
                    s栄養マネジメント = (2 = ToInt(mCashManager.m初期値情報.val対象_15_栄養改善加算))
                End If
            End If
            s口腔機能 = (2 = ToInt(m口腔機能_デフォルト値))
            If s口腔機能 Then
                If fc.Isサービス提供モード OrElse bis事業所情報が自社 Then
                    s口腔機能 = (2 = ToInt(mCashManager.m初期値情報.val対象_15_口腔機能向上))
                End If
            End If

            ' The month argument here is 0, unlike the other lookups, which pass the billing
            ' month.
            s若年性認知症 = (2 = ToInt(jjV2.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(schedule.intサービス種類, 0, True)))
            ' For a facility that offers it, 若年性認知症 stays on only in service-provision mode or for
            ' the own facility, and then follows the initial setting; otherwise it is forced off.
            If s若年性認知症 Then
                If fc.Isサービス提供モード OrElse bis事業所情報が自社 Then
                    s若年性認知症 = (mCashManager.m初期値情報.val対象_15_若年性認知症利用者受入加算)
                Else
                    s若年性認知症 = False
                End If
            End If

            ' なし is set first so that a value below 3 leaves none of the three levels chosen.
            .radio個別機能訓練加算_なし.Checked = True
            If 2 <= s個別機能訓練加算 Then
                .radio個別機能訓練加算_Ⅰ.Checked = (3 = s個別機能訓練加算)
                .radio個別機能訓練加算_Ⅱ.Checked = (4 = s個別機能訓練加算)
                .radio個別機能訓練加算_ⅠとⅡ.Checked = (5 = s個別機能訓練加算)
            End If
            .chk入浴介助加算.Checked = s入浴介助
            .chk若年性認知症ケア加算.Checked = s若年性認知症

            .chk栄養マネジメント加算.Checked = s栄養マネジメント
            .chk口腔機能向上加算.Checked = s口腔機能
            ' Times are written only when a default exists, so an empty facility time keeps
            ' whatever was entered.
            If Not isNullDate(m開始時間_デフォルト値) Then
                .time開始時間.Text = d日付関係.時間HM(m開始時間_デフォルト値)
            End If

            If Not isNullDate(m終了時間_デフォルト値) Then
                .time終了時間.Text = d日付関係.時間HM(m終了時間_デフォルト値)
            End If

            .chk中重度者ケア体制加算.Checked = Isあり(m中重度者ケア体制加算_デフォルト値)
            ' From the 201604 threshold on, the strengthening checkboxes are left alone, because
            ' 初期表示処理 hides them for those months.
            If fc.d日付関係.西暦YM_Int(mData.請求_利用者情報.請求年月_月初) >= 201604 Then
            Else
                .chk個別送迎体制強化加算.Checked = Isあり(m個別送迎体制強化加算_デフォルト値)
                .chk入浴介助体制強化加算.Checked = Isあり(m入浴介助体制強化加算_デフォルト値)
            End If

            .chk生活相談員配置等加算.Checked = Isあり(m生活相談員配置等加算_デフォルト値)
        End With

    End Sub

    ''' <summary>
    ''' Locks and clears the regular add-ons for a 療養型 priority facility before the 201604
    ''' threshold, enabling only the two strengthening add-ons; every other case reverses the enable
    ''' states without changing checks.
    ''' </summary>
    Private Sub s_set療養通所事業所のための有効無効()

        With クライアントForm
            If m施設区分_優先療養型通所介護_デフォルト値 AndAlso fc.d日付関係.西暦YM_Int(mData.請求_利用者情報.請求年月_月初) < 201604 Then

                .chk日常生活上の世話.Enabled = False
                .chk日常生活上の世話.Checked = False

                .chk入浴介助加算.Enabled = False
                .chk入浴介助加算.Checked = False

                .radio個別機能訓練加算_なし.Enabled = False
                .radio個別機能訓練加算_なし.Checked = True
                .radio個別機能訓練加算_Ⅰ.Enabled = False
                .radio個別機能訓練加算_Ⅱ.Enabled = False
                .radio個別機能訓練加算_ⅠとⅡ.Enabled = False

                .chk若年性認知症ケア加算.Enabled = False
                .chk若年性認知症ケア加算.Checked = False

                .chk栄養マネジメント加算.Enabled = False
                .chk栄養マネジメント加算.Checked = False

                .chk口腔機能向上加算.Enabled = False
                .chk口腔機能向上加算.Checked = False

                .chk認知症加算.Enabled = False
                .chk認知症加算.Checked = False

                ' The moderate-to-severe care box is disabled but keeps its checked state.
                .chk中重度者ケア体制加算.Enabled = False

                .chk個別送迎体制強化加算.Enabled = True
                .chk入浴介助体制強化加算.Enabled = True
            Else
                .chk日常生活上の世話.Enabled = True

                .chk入浴介助加算.Enabled = True

                .radio個別機能訓練加算_なし.Enabled = True
                .radio個別機能訓練加算_Ⅰ.Enabled = True
                .radio個別機能訓練加算_Ⅱ.Enabled = True
                .radio個別機能訓練加算_ⅠとⅡ.Enabled = True

                .chk若年性認知症ケア加算.Enabled = True

                .chk栄養マネジメント加算.Enabled = True
                .chk口腔機能向上加算.Enabled = True

                .chk認知症加算.Enabled = True

                .chk中重度者ケア体制加算.Enabled = True

                .chk個別送迎体制強化加算.Enabled = False
                .chk入浴介助体制強化加算.Enabled = False
            End If
        End With
    End Sub


    ''' <summary>
    ''' Copies ADL values only for a new monthly entry; the first monthly DB record matching both
    ''' service type and facility wins.
    ''' </summary>
    Private Sub s_set新規吹き出し_月単位情報_デフォルト値()
        Dim schedule As c月間スケジュール15_通所介護 = CType(mData.スケジュールデータ, c月間スケジュール15_通所介護)

        With クライアントForm
            ' 新規要＞新規登録のときのみ 
            If mIs新規スケジュール Then
                If データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
                    Dim list月間DB_データ As List(Of c月間DB_データ)
                    list月間DB_データ = 請求_利用者情報._p予定または実績_月間DBデータ_リスト

                    For Each 月間DB_データ As c月間DB_データ In list月間DB_データ
                        If 月間DB_データ.Intサービス種類 = schedule.intサービス種類 Then
                            If 月間DB_データ.FK_サービス事業所 = schedule.FK_事業所 Then
                                ToRadioButton_なし_Ⅰ_Ⅱ(.radioADL維持等加算_なし, .radioADL維持等加算_Ⅰ, .radioADL維持等加算_Ⅱ, 月間DB_データ.対象_15_ADL維持等加算)
                                If .txtADL維持等加算_摘要.Visible Then
                                    .txtADL維持等加算_摘要.Text = 月間DB_データ.対象_XX_ADL値
                                End If
                                If .dateADL維持等加算_ADL測定日.Visible Then
                                    .dateADL維持等加算_ADL測定日._My日付 = 月間DB_データ.対象_XX_ADL値_測定日
                                End If
                                Exit For
                            End If
                        End If
                    Next

                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Ticks the daily-care box when the facility has 延長 and the span reaches nine hours, and
    ''' unticks it otherwise. For example, 08:30–18:00 is 570 minutes, or 569 for types not counted
    ''' as 以上, which is still at least 540.
    ''' </summary>
    Private Sub check日常生活上の世話()
        With クライアントForm
            If IsDate(.time開始時間.Text) AndAlso IsDate(.time終了時間.Text) Then
                Dim w確認済 As Boolean
                Dim w時間枠 As Long
                Dim w終了日時 As Date
                Dim w開始日時 As Date

                w確認済 = False

                ' Times are parsed against a fixed day so only the clock values matter.
                w開始日時 = DateJp.CDate("2000/1/1 " & .time開始時間.Text)
                w終了日時 = DateJp.CDate("2000/1/1 " & .time終了時間.Text)

                ' An end earlier than the start is taken as the next day: 22:00–02:00 becomes 240
                ' minutes.
                If w終了日時 < w開始日時 Then
                    w終了日時 = DateAdd(DateInterval.Day, 1, w終了日時)
                End If

                w時間枠 = DateDiff(DateInterval.Minute, w開始日時, w終了日時)
                ' For service types not counted as "以上", one minute is subtracted so a span of
                ' exactly nine hours (540) falls just under the threshold.
                If Not (Ver4対応_サービスコード.Isサービス提供時間_以上(mData.スケジュールデータ.intサービス種類)) Then
                    w時間枠 = w時間枠 - 1
                End If

                If "2" = Mid(m時間延長体制_デフォルト値, 1, 1) Then
                    If 9 * 60 <= w時間枠 Then
                        If Not .chk日常生活上の世話.Checked Then
                            .chk日常生活上の世話.Checked = True
                        End If
                        w確認済 = True
                    End If
                End If

                ' Any span that did not reach the threshold, or a facility without 延長, leaves the
                ' box unticked.
                If .chk日常生活上の世話.Checked AndAlso Not w確認済 Then
                    .chk日常生活上の世話.Checked = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shared handler for most add-on controls: it shows a mismatch message when a ticked value
    ''' differs from the facility default, then recalculates and refreshes the facility list. It
    ''' does nothing while setup or recalculation is running.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As EventArgs)

        If mIsScreen2Dataの処理中 Then Exit Sub

        With クライアントForm
            Dim s開始時刻 As Date
            Dim s終了時刻 As Date

            If sender.Equals(.chk日常生活上の世話) Then
                ' Ticking daily care by hand at a facility without 延長 shows a message when the
                ' span counted by Get時間分数_未満か以上 reaches 540 minutes.
                If .chk日常生活上の世話.Checked AndAlso "2" <> Mid(m時間延長体制_デフォルト値, 1, 1) Then
                    If IsDate("2000/1/1 " & 画面_text開始時間.Text) AndAlso IsDate("2000/1/1 " & 画面_text終了時間.Text) Then
                        s開始時刻 = DateJp.CDate("2000/1/1 " & 画面_text開始時間.Text)
                        s終了時刻 = DateJp.CDate("2000/1/1 " & 画面_text終了時間.Text)
                        If s終了時刻 < s開始時刻 Then
                            s終了時刻 = DateAdd(DateInterval.Day, 1, s終了時刻)
                        End If
                        Dim cnt時間 As Integer = Ver4対応_サービスコード.Get時間分数_未満か以上(mData.スケジュールデータ.intサービス種類, s開始時刻, s終了時刻)
                        If 9 * 60 <= cnt時間 Then
                            MsgBox("事業所情報の時間延長体制(" & m時間延長体制_デフォルト値 & ")で「延長」が指定されました。")
                        End If
                    End If
                End If
            End If

            ' AndAlso binds tighter than OrElse, so each test pairs a sender with its own Checked
            ' state and unchecking events are ignored.
            If sender.Equals(.radio個別機能訓練加算_Ⅰ) AndAlso .radio個別機能訓練加算_Ⅰ.Checked _
                OrElse sender.Equals(.radio個別機能訓練加算_Ⅱ) AndAlso .radio個別機能訓練加算_Ⅱ.Checked _
                OrElse sender.Equals(.radio個別機能訓練加算_ⅠとⅡ) AndAlso .radio個別機能訓練加算_ⅠとⅡ.Checked Then

                If ("3" <> Mid(m個別機能訓練_デフォルト値, 1, 1) AndAlso .radio個別機能訓練加算_Ⅰ.Checked) OrElse
                ("4" <> Mid(m個別機能訓練_デフォルト値, 1, 1) AndAlso .radio個別機能訓練加算_Ⅱ.Checked) OrElse
                    ("5" <> Mid(m個別機能訓練_デフォルト値, 1, 1) AndAlso .radio個別機能訓練加算_ⅠとⅡ.Checked) Then

                    ' Mismatch messages are shown only once a facility is set on the schedule.
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        If "5" <> Mid(m個別機能訓練_デフォルト値, 1, 1) Then
                            ShowMsg("事業所情報の「個別機能訓練体制(" & m個別機能訓練_デフォルト値 & ")」と異なる値を設定しました。")
                        End If
                    End If
                End If
            End If
            ' Each checkbox warns only when it becomes ticked and the facility default's first
            ' character is not "2".
            If sender.Equals(.chk入浴介助加算) Then
                If .chk入浴介助加算.Checked AndAlso "2" <> Mid(m入浴介助_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「入浴介助体制(" & m入浴介助_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
            End If
            If sender.Equals(.chk栄養マネジメント加算) Then
                If .chk栄養マネジメント加算.Checked AndAlso "2" <> Mid(m栄養マネジメント_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「栄養改善体制(" & m栄養マネジメント_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
            End If

            If sender.Equals(.chk口腔機能向上加算) Then
                If .chk口腔機能向上加算.Checked AndAlso "2" <> Mid(m口腔機能_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「口腔機能向上体制(" & m口腔機能_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
            End If

            If sender.Equals(.chk認知症加算) Then
                If .chk認知症加算.Checked AndAlso "2" <> Mid(m認知症加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「" & .chk認知症加算.Text & "(" & m認知症加算_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
            End If
            If sender.Equals(.chk中重度者ケア体制加算) Then
                If .chk中重度者ケア体制加算.Checked AndAlso "2" <> Mid(m中重度者ケア体制加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「" & .chk中重度者ケア体制加算.Text & "(" & m中重度者ケア体制加算_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
            End If
            If sender.Equals(.chk個別送迎体制強化加算) Then
                If .chk個別送迎体制強化加算.Checked AndAlso "2" <> Mid(m個別送迎体制強化加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「" & .chk個別送迎体制強化加算.Text & "(" & m個別送迎体制強化加算_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
            End If
            If sender.Equals(.chk入浴介助体制強化加算) Then
                If .chk入浴介助体制強化加算.Checked AndAlso "2" <> Mid(m入浴介助体制強化加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「" & .chk入浴介助体制強化加算.Text & "(" & m入浴介助体制強化加算_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If
            End If
            If sender.Equals(.radioADL維持等加算_Ⅰ) AndAlso .radioADL維持等加算_Ⅰ.Checked _
                OrElse sender.Equals(.radioADL維持等加算_Ⅱ) AndAlso .radioADL維持等加算_Ⅱ.Checked Then
                ' ADL warns only when the facility default leads with "1".
                If "1" = Mid(mＡＤＬ維持等加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「ＡＤＬ維持等加算(" & mＡＤＬ維持等加算_デフォルト値 & ")」と異なる値を設定しました。")
                    End If
                End If

            End If
        End With
        ' Every change ends in a recalculation, including those from radio buttons being
        ' unchecked.
        InvokeScreen2Data()
        m事業所リスト.RefreshJigyosyoList()
    End Sub
    ''' <summary>
    ''' Wires control events to this class's handlers; it is called once from the constructor after
    ''' the form and combo items exist.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.chk日常生活上の世話.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio個別機能訓練加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio個別機能訓練加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio個別機能訓練加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio個別機能訓練加算_ⅠとⅡ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk入浴介助加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk若年性認知症ケア加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk栄養マネジメント加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk口腔機能向上加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioADL維持等加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioADL維持等加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioADL維持等加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.txtADL維持等加算_摘要.TextChanged, AddressOf クライアントForm_txtADL維持等加算_摘要_Changed
        AddHandler クライアントForm.txtADL維持等加算_摘要.KeyPress, AddressOf クライアントForm_txtADL維持等加算_摘要_KeyPress
        AddHandler クライアントForm.radio単位1_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
        AddHandler クライアントForm.radio単位2_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
        AddHandler クライアントForm.radio単位3_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
        AddHandler クライアントForm.chk認知症加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk中重度者ケア体制加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk個別送迎体制強化加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk入浴介助体制強化加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmbサテライト情報.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb共生型.SelectedIndexChanged, AddressOf クライアントForm_cmb共生型_Changed
        AddHandler クライアントForm.dateADL維持等加算_ADL測定日._MyTextChanged, AddressOf クライアントForm_Value_Changed
    End Sub

    ''' <summary>
    ''' The base time handling runs first, then the recalculation, and then the daily-care box is
    ''' recomputed from the new times.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
            check日常生活上の世話()
        End If
    End Sub

    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If mIsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
        End If
    End Sub
    ''' <summary>
    ''' Cancels a calendar click on a day with a 〆 record: a selected day cannot be cleared when its
    ''' record is 終了, and an unselected day cannot be chosen when its record is another kind.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付_クリック前(sender As MyButton, ByRef isCancel As Boolean)
        ' The button text is the day number, which indexes the 0–31 record array.
        Dim s日付D As Integer = ToInt(sender._My文字列)
        If m記録_〆 IsNot Nothing Then
            If m記録_〆(s日付D) IsNot Nothing Then
                If sender._MyIs選択状態 AndAlso m記録_〆(s日付D)._p記録区分 = en.サービス開始終了記録.終了 Then
                    MsgBox(s日付D & "日は「〆(" & m記録_〆(s日付D)._p記録区分.ToString & ")」記録があるのでクリックできません。", MsgBoxStyle.Exclamation)
                    isCancel = True
                Else
                    If sender._MyIs選択状態 = False AndAlso m記録_〆(s日付D)._p記録区分 <> en.サービス開始終了記録.終了 Then
                        MsgBox(s日付D & "日は「〆(" & m記録_〆(s日付D)._p記録区分.ToString & ")」記録があるのでクリックできません。", MsgBoxStyle.Exclamation)
                        isCancel = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows a mismatch message when the chosen 共生型 item's facility default is 1 and a facility is
    ''' set, then recalculates.
    ''' </summary>
    Private Sub クライアントForm_cmb共生型_Changed(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 Then Exit Sub
        With クライアントForm.cmb共生型
            If .SelectedIndex = 1 AndAlso fc.ToInt(m共生型_生活_デフォルト値) = 1 AndAlso
                "" <> mData.スケジュールデータ.FK_事業所 Then
                ShowMsg("事業所情報の「共生型サービスの提供（生活介護事業所）(" & m共生型_生活_デフォルト値 & ")」と異なる値を設定しました")

            End If
            If .SelectedIndex = 2 AndAlso fc.ToInt(m共生型_自立_デフォルト値) = 1 AndAlso
                "" <> mData.スケジュールデータ.FK_事業所 Then
                ShowMsg("事業所情報の「共生型サービスの提供（自立訓練事業所）(" & m共生型_自立_デフォルト値 & ")」と異なる値を設定しました")
            End If
            If .SelectedIndex = 3 AndAlso fc.ToInt(m共生型_児童_デフォルト値) = 1 AndAlso
                "" <> mData.スケジュールデータ.FK_事業所 Then
                ShowMsg("事業所情報の「共生型サービスの提供（児童発達支援事業所）(" & m共生型_児童_デフォルト値 & ")」と異なる値を設定しました")
            End If
            If .SelectedIndex = 4 AndAlso fc.ToInt(m共生型_デイ_デフォルト値) = 1 AndAlso
                "" <> mData.スケジュールデータ.FK_事業所 Then
                ShowMsg("事業所情報の「共生型サービスの提供（放課後等デイサービス事業所）(" & m共生型_デイ_デフォルト値 & ")」と異なる値を設定しました")
            End If
        End With
        Me.InvokeScreen2Data()
    End Sub
    ''' <summary>
    ''' Recalculates on each edit of the ADL note so the 100 limit and required-value messages
    ''' update while typing.
    ''' </summary>
    Private Sub クライアントForm_txtADL維持等加算_摘要_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If mIsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
        End If
    End Sub
    ''' <summary>
    ''' Only digits '0'–'9' (codes 48–57) and backspace (code 8) are accepted; any other key is
    ''' marked handled and dropped.
    ''' </summary>
    Private Sub クライアントForm_txtADL維持等加算_摘要_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim i As Integer = AscW(e.KeyChar)
        If i < 48 OrElse 57 < i Then
            If 8 <> i Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Integer overload that converts the service type to a string and forwards to the string
    ''' version.
    ''' </summary>
    Public Shared Sub s_Check通所系_記録関連(ByVal i請求_利用者情報 As c請求_利用者情報,
                                         ByVal i提供票_日付リスト() As Boolean,
                                         ByVal iサービス種類 As Integer,
                                         ByVal iサービス開始日時 As Date,
                                         ByRef o記録_〆() As cデータ_サービス開始終了記録,
                                         ByRef oIs記録による日付Disable As Boolean,
                                         ByRef o記録_入浴介助加算() As cデータ_入浴記録,
                                         ByRef oIs記録による入浴介助加算Disable As Boolean,
                                         ByRef o記録_機能訓練加算() As cデータ_機能訓練記録01_基本,
                                         ByRef oIs記録による機能訓練加算Disable As Boolean,
                                         ByVal i画面Ctl_カレンダー As MyCalendar)

        s_Check通所系_記録関連(i請求_利用者情報,
                              i提供票_日付リスト,
                              iサービス種類.ToString,
                              iサービス開始日時,
                              o記録_〆,
                              oIs記録による日付Disable,
                              o記録_入浴介助加算,
                              oIs記録による入浴介助加算Disable,
                              o記録_機能訓練加算,
                              oIs記録による機能訓練加算Disable,
                              i画面Ctl_カレンダー)
    End Sub

    ''' <summary>
    ''' Collects per-day 〆, bath and function-training records for the billing month, sets lock
    ''' flags for the days this entry covers, and shows one summary message. Nothing is looked up in
    ''' plan mode.
    ''' </summary>
    Public Shared Sub s_Check通所系_記録関連(ByVal i請求_利用者情報 As c請求_利用者情報,
                                               ByVal i提供票_日付リスト() As Boolean,
                                               ByVal iサービス種類 As String,
                                               ByVal iサービス開始日時 As Date,
                                               ByRef o記録_〆() As cデータ_サービス開始終了記録,
                                               ByRef oIs記録による日付Disable As Boolean,
                                               ByRef o記録_入浴介助加算() As cデータ_入浴記録,
                                               ByRef oIs記録による入浴介助加算Disable As Boolean,
                                               ByRef o記録_機能訓練加算() As cデータ_機能訓練記録01_基本,
                                               ByRef oIs記録による機能訓練加算Disable As Boolean,
                                               ByVal i画面Ctl_カレンダー As MyCalendar)
        ' Only the first two characters of the service type are compared below.
        iサービス種類 = Mid(iサービス種類, 1, 2)
        ' All three arrays run 0–31 so any day number of the month can be used as an index.
        ReDim o記録_〆(31)
        ReDim o記録_入浴介助加算(UBound(o記録_〆))
        ReDim o記録_機能訓練加算(UBound(o記録_〆))

        ' In plan mode the arrays are left empty and the flags keep whatever the caller passed.
        If _Is予定 Then
        Else

            Dim w対象日D As Integer
            Dim w〆日D As Integer = 0
            Dim w入浴介助加算日D As Integer = 0
            Dim w機能訓練加算日D As Integer = 0
            Dim w〆記録000 As String
            Dim w対象日 As Date
            Dim iCnt As Integer
            Dim edCnt As Integer
            Dim icn As Integer


            ' Loops over the actual days of the billing month, for example 1 to 30 in a 30-day
            ' month.
            edCnt = fc.d日付関係.日付D_Int(i請求_利用者情報.請求年月_月末)
            For iCnt = 1 To edCnt
                w対象日 = d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, iCnt)
                ' Only days with a 〆 record are filled: the end record is preferred, falling back
                ' to a cancel/stop record, and that day's bath and training records are also
                ' fetched.
                If i請求_利用者情報.f_Findサービス〆記録(w対象日) IsNot Nothing Then ' 〆記録があれば
                    w〆日D = iCnt
                    o記録_〆(iCnt) = i請求_利用者情報.f_Findサービス終了記録(w対象日)
                    If o記録_〆(iCnt) Is Nothing Then
                        o記録_〆(iCnt) = i請求_利用者情報.f_Findサービス中止かキャンセル記録(w対象日)
                    End If

                    o記録_入浴介助加算(iCnt) = i請求_利用者情報.f_Find入浴介助記録(w対象日, True)
                    ' These day markers follow the last 〆 day whether or not a record was
                    ' returned; the scan below overwrites them with the day that actually locked.
                    w入浴介助加算日D = iCnt
                    o記録_機能訓練加算(iCnt) = i請求_利用者情報.f_Find機能訓練記録(w対象日)
                    w機能訓練加算日D = iCnt
                End If
            Next
            w〆記録000 = ""


            ' With a provision list, each selected day is checked and the last matching day is
            ' kept for the message; without one, only the schedule's start day is checked.
            If i提供票_日付リスト IsNot Nothing Then

                For icn = 1 To 31
                    If i提供票_日付リスト(icn) Then
                        If o記録_〆(icn) IsNot Nothing Then
                            oIs記録による日付Disable = True
                            w〆日D = icn
                            w〆記録000 = o記録_〆(icn)._p記録区分.ToString
                        End If
                        If o記録_入浴介助加算(icn) IsNot Nothing Then
                            oIs記録による入浴介助加算Disable = True
                            w入浴介助加算日D = icn
                        End If
                        If o記録_機能訓練加算(icn) IsNot Nothing Then
                            oIs記録による機能訓練加算Disable = True
                            w機能訓練加算日D = icn
                        End If
                    End If
                Next
            Else
                ' A null start date leaves every flag unchanged.
                If isNull_YMD_WeekYMD(iサービス開始日時) Then
                Else
                    icn = fc.d日付関係.日付D_Int(iサービス開始日時)

                    If o記録_〆(icn) IsNot Nothing Then
                        oIs記録による日付Disable = True
                        w〆日D = icn
                        w〆記録000 = o記録_〆(icn)._p記録区分.ToString
                    End If
                    If o記録_入浴介助加算(icn) IsNot Nothing Then
                        oIs記録による入浴介助加算Disable = True
                        w入浴介助加算日D = icn
                    End If
                    If o記録_機能訓練加算(icn) IsNot Nothing Then
                        oIs記録による機能訓練加算Disable = True
                        w機能訓練加算日D = icn
                    End If
                End If
            End If


            ' The message lists the 〆 lock first, then the bath and training locks, separated by
            ' blank lines.
            Dim w全体msg As String
            w全体msg = ""
            If oIs記録による日付Disable Then
                w全体msg = w全体msg & String.Format("・「〆({0})」の記録が存在するので登録・削除・時間の変更" & vbCr &
                    "ができません。 ({1})", w〆記録000, d日付関係.和暦MD(d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, w〆日D)))
            End If

            ' Service types 65, 66, 99 and 総合事業 types get no bath or training lines in the
            ' message, although their flags are still set.
            If "65" = iサービス種類 OrElse "66" = iサービス種類 OrElse "99" = iサービス種類 OrElse c請求_基本.Is総合事業サービス種類(iサービス種類) Then
            Else
                If oIs記録による入浴介助加算Disable Then
                    If "" <> w全体msg Then
                        w全体msg = w全体msg & vbCr & vbCr
                    End If
                    w全体msg = w全体msg & String.Format("・「入浴」の記録が存在するので「入浴介助加算」を変更" & vbCr &
                        "できません。 ({0})", d日付関係.和暦MD(d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, w入浴介助加算日D)))
                End If
                If oIs記録による機能訓練加算Disable Then
                    If "" <> w全体msg Then
                        w全体msg = w全体msg & vbCr & vbCr
                    End If
                    w全体msg = w全体msg & String.Format("・「機能訓練」の記録が存在するので「機能訓練加算」を変更" & vbCr &
                        "できません。 ({0})", d日付関係.和暦MD(d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, w機能訓練加算日D)))
                End If
            End If
            ' A single information box is shown only when there is at least one line.
            If "" <> w全体msg Then
                MsgBox(w全体msg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            End If
        End If

    End Sub
End Class
