' Runs a pop-up editing dialog for one monthly schedule entry of the small-scale multifunctional
' service. It binds the form's controls to a c介護保険_73小規模多機能 record held inside the shared mData.
' The constructor installs the dialog as the running client form, attaches change handlers and
' builds mData from the schedule record and the user's billing information. 初期表示処理 then loads the
' record's values into the controls. After that, each wired control change goes through
' InvokeScreen2Data, which writes the control state back into the record, reapplies the
' service-kind enabling rules and recalculates. mIsScreen2Dataの処理中 blocks re-entry while controls
' are being set in code. On OK, the edited values are pushed into the user's other weekly and
' monthly schedules.
Imports System.ComponentModel
Imports FcLib
Public Class c吹き出し_月間_75_予防小規模多機能
    Inherits FirstCareV5.c吹き出し_画面_共通
    ''' <summary>
    ''' Shadows gives the base class's form slot this dialog's concrete form type, so its named
    ''' controls can be reached directly; the constructor also installs the same instance as the
    ''' program-wide running form.
    ''' </summary>
    Public Shadows WithEvents クライアントForm As FirstCareV5.f吹き出し_75_予防小規模多機能
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' True only when the caller passed a per-day list, meaning the dialog was opened by clicking a
    ''' header row on the provision-form setting screen; in that mode the calendar is disabled.
    ''' </summary>
    Dim mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 As Boolean
    ''' <summary>
    ''' Indexes 1 to 31 hold the care level for each day of the month, and index 0 is never filled;
    ''' Createサービス種類別スケジュール picks the entry matching the service start date.
    ''' </summary>
    Dim m要介護度リスト(31) As String
    ''' <summary>
    ''' Per-day flags taken from the caller and handed to 初期表示_共通; days stay False when no list was
    ''' passed.
    ''' </summary>
    Dim m提供票日付リスト() As Boolean
    ''' <summary>
    ''' Primary key of the office chosen last, recorded by クライアントForm_事業所選択後のデフォルト値を設定 and used by
    ''' the default-value setup for reductions and additions.
    ''' </summary>
    Dim m選択済み_FK_事業所 As String
    ''' <summary>
    ''' Starts True, so handlers fired while the constructor and 初期表示処理 set controls are ignored
    ''' until initial display finishes; InvokeScreen2Data also uses it as a re-entry guard.
    ''' </summary>
    Dim mIsScreen2Dataの処理中 As Boolean = True

    ''' <summary>
    ''' Once set True by setサービス種別コントロール, nothing in this class clears it, so the kind radios stay
    ''' locked for the dialog's lifetime.
    ''' </summary>
    Dim mIsサービス種別固定フラグ As Boolean = False '吹き出し開いている途中でサービス種別が変わったら、吹き出し開いた直後に戻さない
    ''' <summary>
    ''' Service kind captured at construction; when it is 初期加算 or 訪問看護特別指示減算, setサービス種別コントロール locks
    ''' the kind radios.
    ''' </summary>
    Dim m元のサービス種別 As en.小規模多機能サービス種別
    ''' <summary>
    ''' Office default for the comprehensive-management addition; Value_Changed compares against it
    ''' to warn when the user checks that box.
    ''' </summary>
    Dim m総合マネジメント体制強化加算_デフォルト値 As String
    ''' <summary>
    ''' Order matters: the form must exist before handlers are attached and before CreateControlList
    ''' reads its controls, and mData must be complete before anything reads the schedule record.
    ''' </summary>
    Public Sub New(i介護保険_スケジュール情報 As c介護保険_73小規模多機能,
                   i請求_利用者情報 As c請求_利用者情報, i提供票_日付リスト As Boolean())

        ' The first two characters of the record's service-type code become the office list's
        ' filter; for a code "ABCD", Mid(…,1,2) yields "AB".
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(i介護保険_スケジュール情報.dbサービス種類, 1, 2)
            クライアントForm = New f吹き出し_75_予防小規模多機能
            ' The current running form is saved before it is replaced on the next line; swapping
            ' these two lines would save this dialog instead of the previous form.
            FirstCareV5.Run.SaveクライアントForm = FirstCareV5.Run.クライアントForm
            FirstCareV5.Run.クライアントForm = クライアントForm

            ' Handlers are attached while mIsScreen2Dataの処理中 is still True, so control changes
            ' made during setup do not trigger recalculation.
            AddHandler_Sub()

            Dim list As List(Of cItemData) = CreateControlList()
            ' Wraps the record together with its update key, the user's public-expense list and
            ' the user key into the monthly schedule object that recalculation works on.
            Dim s月間スケジュールデータ As New c月間スケジュール75_予防小規模多機能(True, i介護保険_スケジュール情報.db更新キー,
                                                   i請求_利用者情報.公費リスト, i介護保険_スケジュール情報, i請求_利用者情報.FK_利用者)

            mData = New FirstCareV5.c吹き出し_データ_共通(list, i請求_利用者情報, s月間スケジュールデータ, Nothing)

            ' mData keeps references to the caller's record and schedule lists, so edits made here
            ' land in the caller's data.
            mData.介護保険情報_スケジュールデータ = i介護保険_スケジュール情報
            mData.請求_月単位情報 = i請求_利用者情報._p予定または実績_月単位情報DBデータ
            mData._週間スケジュール_リスト = i請求_利用者情報.DB週間プラン_リスト
            mData._月間スケジュール_リスト = i請求_利用者情報._p予定または実績_月間DBデータ_リスト
            ' Captured before any editing, so later kind changes in the dialog do not move this
            ' reference point.
            m元のサービス種別 = i介護保険_スケジュール情報._t小規模多機能系_サービス種別

            ' Is Nothing = False is True when a list was supplied.
            mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 = (i提供票_日付リスト Is Nothing = False)
            ' Always sized 0 to 31, so later per-day reads are valid even when the caller passed
            ' no list.
            ReDim m提供票日付リスト(31)
            If mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 = True Then
                クライアントForm.dateカレンダー.Enabled = False
                ' Copies days 1 to 31; the caller's array needs an upper bound of at least 31, or
                ' this throws IndexOutOfRangeException.
                For i As Integer = 1 To 31
                    m提供票日付リスト(i) = i提供票_日付リスト(i)
                Next
            End If
            ' Takes each day's care level from the user's insurance-card information for the
            ' month.
            For i As Integer = 1 To 31
                m要介護度リスト(i) = 請求_利用者情報().保険証情報.要介護リスト(i)
            Next
        End Sub
    ''' <summary>
    ''' These read-only properties map the base class's abstract control slots onto this form's
    ''' concrete controls, so shared base logic can work with them.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_base背景 As System.Windows.Forms.PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_picタイトル As System.Windows.Forms.PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル As System.Windows.Forms.Label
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
    Public Overrides ReadOnly Property 画面_lbl時間間隔 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property
    ''' <summary>
    ''' This form has no start-day panel, so base code reading this slot receives Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl開始日 As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Same as the start-day slot: there is no end-day panel here.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl終了日 As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblMsg As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl単位数 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl単位数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl事業所名称 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl事業所名称
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_OK_ボタン As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Cancel_ボタン As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_削除_ボタン As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_ツールチップ As System.Windows.Forms.ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_給付単位_１ヶ月 As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio給付単位_１ヶ月
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_給付単位_日割り As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio給付単位_日割り
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb日割_開始日 As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb日割_開始日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb日割_終了日 As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb日割_終了日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl日割_期間 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl日割り期間
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio減算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_職員欠員 As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio減算_職員欠員
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_定員超過 As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio減算_定員超過
        End Get
    End Property
    ''' <summary>
    ''' The designer names do not follow the level order: なし→RadioButton5, Ⅰイ→4, Ⅰロ→3, Ⅱ→2, Ⅲ→6.
    ''' Check this mapping when editing the form.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton5
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton4
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ As RadioButton
        Get
            Return クライアントForm.RadioButton6
        End Get
    End Property

    ''' <summary>
    ''' Panel5 is the panel exposed as the office service-area group.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_事業所提供地域 As System.Windows.Forms.Panel
        Get
            Return クライアントForm.Panel5
        End Get
    End Property
    ''' <summary>
    ''' Mapping for the care-worker treatment-improvement addition: なし→RadioButton11, Ⅰ→10, Ⅱ→9,
    ''' Ⅲ→8, Ⅳ→1, and Ⅴ→rb処遇改善加算Ⅴ.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton11
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton10
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton9
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton8
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As RadioButton
        Get
            Return クライアントForm.RadioButton1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ As RadioButton
        Get
            Return クライアントForm.rb処遇改善加算Ⅴ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅰ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅱ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算 As System.Windows.Forms.Panel
        Get
            Return クライアントForm.pnl特定処遇改善加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_同一建物居住減算 As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk同一建物居住減算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域利用者 As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk中山間利用者加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算 As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk若年性認知症ケア加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_生活機能向上連携加算_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio生活機能向上連携加算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_生活機能向上連携加算_Ⅰ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio生活機能向上連携加算_Ⅰ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_生活機能向上連携加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio生活機能向上連携加算_Ⅱ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_栄養スクリーニング前回算定年月 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl栄養スクリーニング前回算定年月
        End Get
    End Property

    ''' <summary>
    ''' Reads the weekday string through the monthly schedule object; DirectCast throws if
    ''' mData.スケジュールデータ ever holds another type.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return DirectCast(mData.スケジュールデータ, FirstCareV5.c月間スケジュール75_予防小規模多機能)._s介護保険情報_73小規模多機能.db曜日
        End Get
    End Property

    ''' <summary>
    ''' Writes the chosen start and end into the shared record, sets the care level for the start
    ''' day, then replaces mData.スケジュールデータ with a fresh monthly schedule built from the updated
    ''' record and returns it.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As FirstCareV5.cCashJigyosyo) As c請求_基本
        With DirectCast(mData.介護保険情報_スケジュールデータ, c介護保険_73小規模多機能)
            .dbサービス開始日時 = サービス開始日時
            .dbサービス終了日時 = サービス終了日時
            Dim S要介護度 As String = m要介護度リスト(FCLib.fc.d日付関係.日付D_Int(サービス開始日時))
            ' The day value from 日付D_Int indexes m要介護度リスト, so an out-of-range result fails here.
            ._pM要介護度 = m要介護度リスト(FCLib.fc.d日付関係.日付D_Int(サービス開始日時))
            ' Unlike the constructor, the user key comes from FCLib.PropRes.Selected利用者, not from
            ' the billing information.
            mData.スケジュールデータ = New c月間スケジュール75_予防小規模多機能(True, .db更新キー, mData.請求_利用者情報.公費リスト, DirectCast(mData.介護保険情報_スケジュールデータ, c介護保険_73小規模多機能), FCLib.PropRes.Selected利用者)
        End With
        Return mData.スケジュールデータ
    End Function

    ''' <summary>
    ''' Controls are initialised first, then either the weekly-only setup or the calendar is shown,
    ''' and the values are loaded last so they land on prepared controls.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            InitContorols()
            If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
                Call InitControls_週間()
            Else
                .dateカレンダー.Visible = True
            End If
        End With
        Call 初期表示処理()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Hands back the shared data object this dialog edits.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Fails when the treatment-improvement level is unset or the specific treatment-improvement
    ''' requirements are not met; otherwise passes.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        If is介護職員処遇改善加算_算定値_未設定() Then Return False
        If is介護職員等特定処遇改善加算_算定要件NG() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The base OK handling runs first, then the edited record is propagated to the other
    ''' schedules.
    ''' </summary>
    Public Overrides Sub btnOK_Click_Extra()
        MyBase.btnOK_Click_Extra()
        s_do吹き出しClose後のスケジュール情報を反映()
    End Sub

    Private Sub s_do吹き出しClose後のスケジュール情報を反映()
        ' The record's values are first copied into the month-unit information, then the same
        ' month-unit data is passed to the propagation call.
        mData.介護保険情報_スケジュールデータ.s_Set医療系_介護保険情報To月単位情報(mData.請求_月単位情報)
        ' A 32-element string array (indexes 0 to 31) whose elements start as Nothing, passed to
        ' the propagation call.
        Dim SS As String() = New String(31) {}
        mData.介護保険情報_スケジュールデータ.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(mData.スケジュールデータ, mData._週間スケジュール_リスト, mData._月間スケジュール_リスト, m要介護度リスト, mData.請求_月単位情報, SS)
    End Sub
    ''' <summary>
    ''' Asserts that the cached office is present and replaces errItems with a new empty list; the
    ''' result stays True.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        FCLib.fc._Assert(iキャッシュ_データ Is Nothing = False, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)

        Dim ret As Boolean = True
        Dim s As String = ""
        Dim スケジュールデータ As c月間スケジュール75_予防小規模多機能 = DirectCast(mData.スケジュールデータ, c月間スケジュール75_予防小規模多機能)
        With iキャッシュ_データ
        End With
        Return ret
    End Function

    Public Sub 初期表示処理()
        With クライアントForm
            ' Raised before any control is set, so CheckedChanged handlers return at once instead
            ' of recalculating half-loaded data.
            mIsScreen2Dataの処理中 = True
            Dim スケジュールデータ As c介護保険_73小規模多機能 = DirectCast(mData.介護保険情報_スケジュールデータ, c介護保険_73小規模多機能)
            Dim スケジュールデータ_月間 As c月間スケジュール75_予防小規模多機能 = DirectCast(mData.スケジュールデータ, c月間スケジュール75_予防小規模多機能)
            ' With the guard up, the office-default call only records the office key and the
            ' management default, then returns before touching the record.
            If "" <> スケジュールデータ_月間.FK_事業所 Then
                Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(スケジュールデータ_月間.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
            End If
            ' Loading always starts with monthly billing selected.
            .radio給付単位_１ヶ月.Checked = True

            ' Sets the kind radios from dbサービス種別; the four trailing Nothing arguments fill kind
            ' slots this form does not have.
            cVal.ToRadioButton小規模Or複合型_サービス種別(.radioサービス種別_訪問サービス,
                                                          .radioサービス種別_通所サービス,
                                                          .radioサービス種別_宿泊サービス,
                                                          .radioサービス種別_初期加算, Nothing, Nothing, Nothing, Nothing,
                                                          スケジュールデータ.dbサービス種別)
            cVal.ToCheckBox_あり(.chk過少サービスに対する減算, スケジュールデータ.dbM過少サービス減算)
            cVal.ToCheckBox_あり(.chk総合マネジメント体制強化加算, スケジュールデータ.db総合マネジメント体制強化加算)
            cVal.ToCheckBox_あり(.chk若年性認知症ケア加算, スケジュールデータ.db若年性認知症利用者受入加算)
            cVal.ToCheckBox_あり(.chk栄養スクリーニング加算, スケジュールデータ.db栄養スクリーニング加算)

            cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radio生活機能向上連携加算_なし,
                                          .radio生活機能向上連携加算_Ⅰ,
                                          .radio生活機能向上連携加算_Ⅱ, スケジュールデータ.db生活機能向上連携加算)
            ' Runs after the kind radios are loaded, so the enabling rules see the stored kind.
            setサービス種別コントロール()
            If mData.スケジュールデータ.サービスコード = "" Then
            End If

            Call 初期表示_共通(m提供票日付リスト)

            ' Default reductions and the calendar's disabled days are applied only in the
            ' authenticated small-scale multifunctional edition.
            If FCLib.fc.Is小規模多機能版_認証済み Then
                s_set過少や同一居住減算などのデフォルト設定()
                s_Setカレンダー無効日_小規模多機能系_事業所()
            End If
            ' The guard must be cleared before the call below, or InvokeScreen2Data would return
            ' immediately without writing the controls back or calculating.
            mIsScreen2Dataの処理中 = False
            Call InvokeScreen2Data()
        End With

        ' Refreshes the office list after the record values are in place.
        m事業所リスト.RefreshJigyosyoList()
    End Sub
    ''' <summary>
    ''' Derives which controls are enabled or visible from the current kind radios, the weekly or
    ''' monthly mode and the lock conditions; it can run both during loading and on every
    ''' recalculation.
    ''' </summary>
    Private Sub setサービス種別コントロール()
        With クライアントForm
            Dim スケジュールデータ As c介護保険_73小規模多機能 = DirectCast(mData.介護保険情報_スケジュールデータ, c介護保険_73小規模多機能)
            Dim pIs週間スケジュール As Boolean = スケジュールデータ._pIs週間スケジュール
            ' Initial addition cannot be chosen for a weekly schedule.
            .radioサービス種別_初期加算.Enabled = Not pIs週間スケジュール
            Dim pIs初期加算 As Boolean = False
            ' Locks the kind when the record asks for it, when an earlier call already locked it,
            ' or when the original kind was 初期加算 or 訪問看護特別指示減算.
            If (スケジュールデータ._pIs吹き出し_サービス種別固定化 OrElse mIsサービス種別固定フラグ) OrElse
                (m元のサービス種別 = en.小規模多機能サービス種別.初期加算 OrElse m元のサービス種別 = en.小規模多機能サービス種別.訪問看護特別指示減算) Then
                mIsサービス種別固定フラグ = True
                Dim selectControl As RadioButton = Nothing

                ' For 訪問看護特別指示減算 or 未定義, no case matches and selectControl stays Nothing, so the
                ' loop below disables all four radios.
                Select Case スケジュールデータ._t小規模多機能系_サービス種別
                    Case en.小規模多機能サービス種別.通所
                        selectControl = .radioサービス種別_通所サービス
                    Case en.小規模多機能サービス種別.宿泊
                        selectControl = .radioサービス種別_宿泊サービス
                    Case en.小規模多機能サービス種別.訪問
                        selectControl = .radioサービス種別_訪問サービス
                    Case en.小規模多機能サービス種別.初期加算
                        selectControl = .radioサービス種別_初期加算
                End Select

                Dim allControl() As RadioButton = {.radioサービス種別_通所サービス,
                                                   .radioサービス種別_訪問サービス,
                                                   .radioサービス種別_宿泊サービス,
                                                   .radioサービス種別_初期加算}
                ' Only the radio matching the record's kind stays enabled; for example, 宿泊 leaves
                ' only the overnight radio usable.
                For Each r As RadioButton In allControl
                    r.Enabled = r.Equals(selectControl)
                Next
            End If
            ' Read after locking, so the panels below follow the radio that is actually checked.
            pIs初期加算 = .radioサービス種別_初期加算.Checked
            ' Parent.Parent is the container around the billing-unit radios; it is disabled for
            ' weekly schedules and for initial addition.
            .radio給付単位_１ヶ月.Parent.Parent.Enabled = Not pIs週間スケジュール AndAlso Not .radioサービス種別_初期加算.Checked
            .Panel3.Enabled = Not pIs初期加算
            .radio減算_なし.Parent.Parent.Enabled = Not .radioサービス種別_初期加算.Checked
            .chk総合マネジメント体制強化加算.Enabled = Not pIs初期加算
            .chk同一建物居住減算.Enabled = Not pIs初期加算
            .chk中山間利用者加算.Parent.Enabled = Not pIs初期加算
            .chk若年性認知症ケア加算.Enabled = Not pIs初期加算
            ' Time controls are hidden only when overnight is checked and initial addition is not;
            ' for example, 宿泊 hides them and 通所 shows them.
            .lbl提供期間.Visible = Not (.radioサービス種別_初期加算.Checked = False AndAlso .radioサービス種別_宿泊サービス.Checked)
            .time開始時間.Visible = Not (.radioサービス種別_初期加算.Checked = False AndAlso .radioサービス種別_宿泊サービス.Checked)
            .time終了時間.Visible = Not (.radioサービス種別_初期加算.Checked = False AndAlso .radioサービス種別_宿泊サービス.Checked)
            .lblFrom.Visible = Not (.radioサービス種別_初期加算.Checked = False AndAlso .radioサービス種別_宿泊サービス.Checked)
            .lblDuration.Visible = Not (.radioサービス種別_初期加算.Checked = False AndAlso .radioサービス種別_宿泊サービス.Checked)
            ' Times are editable only for day or visit service; with initial addition checked they
            ' are disabled even if visible.
            .time開始時間.Enabled = Not .radioサービス種別_初期加算.Checked AndAlso (.radioサービス種別_通所サービス.Checked OrElse .radioサービス種別_訪問サービス.Checked)
            .time終了時間.Enabled = Not .radioサービス種別_初期加算.Checked AndAlso (.radioサービス種別_通所サービス.Checked OrElse .radioサービス種別_訪問サービス.Checked)

            Dim sub種別 As en.小規模多機能サービス種別 = スケジュールデータ._t小規模多機能系_サービス種別
            ' An undefined kind clears both time boxes, which raises their TextChanged handlers;
            ' during recalculation the guard absorbs them.
            If sub種別 = en.小規模多機能サービス種別.未定義 Then
                .time開始時間.Text = ""
                .time終了時間.Text = ""
            End If

            ' For an existing schedule the initial-addition radio is disabled, but if it is
            ' already checked it stays checked.
            If スケジュールデータ._pIs新規スケジュール = False Then
                .radioサービス種別_初期加算.Enabled = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes every control back into the record, then either shows an error message or rebuilds
    ''' the schedule and recalculates units; it returns True in every path.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        ' Re-entry guard: control changes made by this method or by loading come back here and
        ' stop.
        If mIsScreen2Dataの処理中 Then Return True
        mIsScreen2Dataの処理中 = True
        MyBase.InvokeScreen2Data()
        Dim スケジュールデータ As c介護保険_73小規模多機能 = DirectCast(mData.介護保険情報_スケジュールデータ, c介護保険_73小規模多機能)

        With クライアントForm
            ' OK is disabled up front; the error path below leaves it disabled.
            .btnOK.Enabled = False
            ' Integer.MinValue marks no proration; when proration is chosen, the combo indexes
            ' become the start and end days.
            If .radio給付単位_１ヶ月.Checked Then
                スケジュールデータ.dbM日割_開始日付 = Integer.MinValue
                スケジュールデータ.dbM日割_終了日付 = Integer.MinValue
            Else
                スケジュールデータ.dbM日割_開始日付 = .cmb日割_開始日.SelectedIndex()
                スケジュールデータ.dbM日割_終了日付 = .cmb日割_終了日.SelectedIndex()
            End If
            スケジュールデータ.dbサービス種別 = cVal.FromRadioButton小規模Or複合型_サービス種別(.radioサービス種別_訪問サービス,
                                                                                                 .radioサービス種別_通所サービス,
                                                                                                 .radioサービス種別_宿泊サービス,
                                                                                                 .radioサービス種別_初期加算, Nothing, Nothing, Nothing, Nothing)
            ' Reapplies the enabling rules using the kind radios just read, before the additions
            ' are read from controls whose state may have changed.
            setサービス種別コントロール()
            スケジュールデータ.dbM過少サービス減算 = FirstCareV5.cVal.To_1なし_or_2あり(.chk過少サービスに対する減算.Checked)
            スケジュールデータ.db総合マネジメント体制強化加算 = FirstCareV5.cVal.To_1なし_or_2あり(.chk総合マネジメント体制強化加算.Checked)
            スケジュールデータ.dbM同一居住減算 = FirstCareV5.cVal.To_1なし_or_2あり(.chk同一建物居住減算.Checked)
            スケジュールデータ.db中山間利用者加算 = FirstCareV5.cVal.To_1なし_or_2あり(.chk中山間利用者加算.Checked)
            スケジュールデータ.dbM減算区分 = cVal.FromRadioButton_なし_定超_人欠(画面_減算指定_なし, 画面_減算指定_定員超過, 画面_減算指定_職員欠員)
            スケジュールデータ.dbサービス提供体制加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_処遇改善や提供体制加算用(
                                                画面_サービス提供強化加算_なし,
                                                画面_サービス提供強化加算_Ⅰイ,
                                                画面_サービス提供強化加算_Ⅰロ,
                                                画面_サービス提供強化加算_Ⅱ,
                                                画面_サービス提供強化加算_Ⅲ)
            スケジュールデータ.db処遇改善加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_処遇改善加算(
                                画面_介護職員処遇改善加算_なし,
                                画面_介護職員処遇改善加算_Ⅰ,
                                画面_介護職員処遇改善加算_Ⅱ,
                                画面_介護職員処遇改善加算_Ⅲ,
                                画面_介護職員処遇改善加算_Ⅳ,
                                画面_介護職員処遇改善加算_Ⅴ, 請求_利用者情報().請求年月_月初)
            スケジュールデータ.db特定処遇改善加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(
                画面_介護職員等特定処遇改善加算_なし,
                画面_介護職員等特定処遇改善加算_Ⅰ,
                画面_介護職員等特定処遇改善加算_Ⅱ)
            スケジュールデータ.db若年性認知症利用者受入加算 = cVal.To_1なし_or_2あり(.chk若年性認知症ケア加算.Checked)
            スケジュールデータ.db栄養スクリーニング加算 = cVal.To_1なし_or_2あり(.chk栄養スクリーニング加算.Checked)
            スケジュールデータ.db生活機能向上連携加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(.radio生活機能向上連携加算_なし, .radio生活機能向上連携加算_Ⅰ, .radio生活機能向上連携加算_Ⅱ)

            ' Initial addition skips the public-expense check and sets the kind string directly;
            ' any other kind is checked for a mid-month public-expense change against a monthly
            ' service, and a message is produced if the check fails.
            Dim メッセージ As String = ""
            If クライアントForm.radioサービス種別_初期加算.Checked Then
                DirectCast(mData.スケジュールデータ, c月間スケジュール75_予防小規模多機能)._sサービス種別 = enumToString(en.小規模多機能サービス種別.初期加算, True)
            Else
                If c吹き出し_画面_共通.f_Check公費月途中と月額サービス(請求_利用者情報(), クライアントForm.radio給付単位_日割り.Checked, スケジュールデータ._intサービス種類, "", False) Then
                Else
                    メッセージ = c吹き出し_画面_共通.f_Show公費が月途中と月額サービス_メッセージ(請求_利用者情報())
                End If
            End If
            ' A message means no calculation: the unit count and title are cleared instead.
            If メッセージ <> "" Then
                With クライアントForm
                    s_setエラーステータス(メッセージ)
                End With
            Else
                Call クライアントForm_スケジュール再作成と単位数計算()
            End If
        End With

        ' Control events are re-enabled before the guard drops, so handlers fired later are
        ' handled normally.
        _EnableControlEvent()
        mIsScreen2Dataの処理中 = False
        Return True

    End Function

    ''' <summary>
    ''' After the base handles a category-list click, the calendar's disabled days are reset for the
    ''' selected office.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)
        s_Setカレンダー無効日_小規模多機能系_事業所()
    End Sub
    ''' <summary>
    ''' Shows the message and clears the unit count and service title; the title area is repainted
    ''' so the cleared title is drawn, and OK stays disabled.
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
    ''' The office key and the management default are always recorded. Writing the office into both
    ''' the monthly schedule and the record, and resetting the defaults, happens only outside
    ''' initial loading.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        m選択済み_FK_事業所 = jjV2.PK_サービス事業者
        Dim サービス種類 As Integer = mData.スケジュールデータ.intサービス種類
        Dim 予定年月 As Integer = FCLib.fc.d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初)
        m総合マネジメント体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(サービス種類, 予定年月)
        If mIsScreen2Dataの処理中 Then Exit Sub
        ' Events are suspended while the record and defaults change, so the default setup does not
        ' trigger recalculation part-way through.
        _DisableControlEvent()
        With DirectCast(mData.スケジュールデータ, c月間スケジュール75_予防小規模多機能)
            .FK_事業所 = m選択済み_FK_事業所
            With ._s介護保険情報_73小規模多機能
                .dbFK_サービス事業所 = m選択済み_FK_事業所
            End With
            Call s_set過少や同一居住減算などのデフォルト設定()
        End With
        _EnableControlEvent()
    End Sub


    ''' <summary>
    ''' The billing-unit radios raise CheckedChanged on both the unchecked and the newly checked
    ''' button; returning on the unchecked one makes each switch recalculate once.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(sender As Object, e As System.EventArgs)
        Dim src As RadioButton = DirectCast(sender, RadioButton)
        If src.Checked = False Then Return
        If mIsScreen2Dataの処理中 Then Exit Sub
        Call InvokeScreen2Data()
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Checking the management box when the office default is なし shows a notice that the value
    ''' differs from the office setting; the recalculation still runs afterwards.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As System.EventArgs)
        If mIsScreen2Dataの処理中 Then Exit Sub
        With クライアントForm
            If TypeOf sender Is CheckBox Then
                Dim chk As CheckBox = DirectCast(sender, CheckBox)
                If chk.Checked = True Then
                    If chk.Equals(.chk総合マネジメント体制強化加算) Then
                        If cVal.Isなし(m総合マネジメント体制強化加算_デフォルト値) Then
                            ShowMsg("事業所情報の「" & chk.Text & "(" & m総合マネジメント体制強化加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If
        End With
        Call InvokeScreen2Data()
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Billing-unit radios go to the RadioButton handler; every other wired control goes to
    ''' Value_Changed, so switching kind radios recalculates once for each radio involved.
    ''' </summary>
    Private Sub AddHandler_Sub()

        AddHandler クライアントForm.radio給付単位_１ヶ月.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio給付単位_日割り.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radioサービス種別_通所サービス.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioサービス種別_訪問サービス.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioサービス種別_宿泊サービス.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioサービス種別_初期加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

        ' Time edits also reach the overridden XX_時間_TextChanged if the base wires it; both paths
        ' check the guard.
        AddHandler クライアントForm.time開始時間.TextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.time終了時間.TextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk過少サービスに対する減算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk総合マネジメント体制強化加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk栄養スクリーニング加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk若年性認知症ケア加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio生活機能向上連携加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio生活機能向上連携加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio生活機能向上連携加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed

    End Sub

    ''' <summary>
    ''' The base handling runs first, then recalculation, unless loading or recalculation is already
    ''' in progress.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 = False Then
            Call InvokeScreen2Data()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for calendar clicks: the base records the date, then recalculation runs if the
    ''' guard is down.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If mIsScreen2Dataの処理中 = False Then
            Call InvokeScreen2Data()
        End If
    End Sub
    Public Overrides ReadOnly Property 画面_小規模多機能系_過少サービスに対する減算 As CheckBox
        Get
            Return クライアントForm.chk過少サービスに対する減算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_小規模多機能系_総合マネジメント体制強化加算 As CheckBox
        Get
            Return クライアントForm.chk総合マネジメント体制強化加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_小規模多機能系_栄養スクリーニング加算 As CheckBox
        Get
            Return クライアントForm.chk栄養スクリーニング加算
        End Get
    End Property

    ''' <summary>
    ''' Applies the office-based reduction and addition defaults to mData for the office recorded in
    ''' m選択済み_FK_事業所, so that field must be set first.
    ''' </summary>
    Private Sub s_set過少や同一居住減算などのデフォルト設定()
        s_Set小規模多機能系_加減算値(mData, m選択済み_FK_事業所)
    End Sub
End Class
