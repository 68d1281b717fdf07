' Connects one schedule entry of type c月間スケジュール66_予防通所リハ to its balloon form, f吹き出し_66_予防通所リハ, and
' hands that form's controls to the shared base class through overriding properties. The
' constructor creates the form, wires its events and builds mData. クライアントForm_Myプログラム開始 then lays
' out the controls and runs 初期表示処理, which loads office defaults and restores checkbox states from
' the schedule. From that point, control events call InvokeScreen2Data, which copies the screen
' into the schedule and runs the checks. It then either stores an error message or rebuilds the
' schedule and its units. The shared flag mIsScreen2Dataの処理中 starts True, so events raised during
' setup are ignored, and it is set True again during each recomputation so nested events do not
' re-enter.
Imports FCLib
''' <summary>
''' Base-class roles are filled by the overriding 画面_ properties below, which return this form's
''' controls.
''' </summary>
Public Class c吹き出し_月間_66_予防通所リハ
    Inherits c吹き出し_画面_共通

#Region "フォーム・データ"
    ''' <summary>個々のスケジュールに対応するコントロールを格納し、吹き出し画面と連動して使用する</summary>
    Public WithEvents クライアントForm As f吹き出し_66_予防通所リハ
    ''' <summary>
    ''' Built in the constructor from CreateControlList, the user info and the schedule.
    ''' mData.スケジュールデータ is replaced by a rebuilt schedule whenever InvokeScreen2Data finds no error,
    ''' so do not cache it across a recomputation.
    ''' </summary>
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Holds 32 slots so a day of the month can be used directly as the index. Slot 0 is never
    ''' filled, and slots 1–31 are copied from the user's insurance data in the constructor.
    ''' </summary>
    Private m要介護度リスト(31) As String
    ''' <summary>
    ''' Sized 0–31 in the constructor. It stays all False when no provision-slip date list is
    ''' passed, and it is handed to 初期表示_共通 during the first display.
    ''' </summary>
    Private m提供票日付リスト() As Boolean
    ''' <summary>
    ''' Read only by s_set新規吹き出し_月単位情報_デフォルト値, which looks up plan data just for a new balloon.
    ''' </summary>
    Private mIs新規吹き出し As Boolean
#End Region

#Region "コンストラクタ － データの渡し｜外部から呼び出し"
    ''' <summary>コンストラクタ</summary>
    Public Sub New _
        (ByRef iスケジュールデータ As c月間スケジュール66_予防通所リハ, ByRef riyosyaInf As c請求_利用者情報,
         ByRef i提供票_日付リスト() As Boolean,
         ByVal i中山間地域利用者リスト As List(Of String), ByVal iスケジュール内全事業所リスト As List(Of String), ByVal is新規吹き出し As Boolean)
        mIs新規吹き出し = is新規吹き出し
        ' Mid(…, 1, 2) takes the first two characters of the service type; for a type code like
        ' "6601" the office list receives "66".
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)    'オプションの吹き出しの種類（パート職員）
        クライアントForm = New f吹き出し_66_予防通所リハ
        ' The current Run.クライアントForm must be saved before it is overwritten on the next line,
        ' otherwise the previous form reference is lost.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        ' Handlers are wired while mIsScreen2Dataの処理中 still holds its initial True. Value and
        ' radio events raised during setup therefore return early instead of recomputing.
        AddHandler_Sub()

        ' The control list from CreateControlList is built after the form exists, because the
        ' overriding properties read controls off クライアントForm.
        mData = New c吹き出し_データ_共通(CreateControlList, riyosyaInf, iスケジュールデータ, Nothing)
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト
        '記録関連の対応
        c吹き出し_月間_15_通所介護.s_Check通所系_記録関連(riyosyaInf, i提供票_日付リスト, iスケジュールデータ.intサービス種類, iスケジュールデータ.サービス開始_日時,
                                                 m記録_〆, mIs記録による日付Disable,
                                                 m記録_入浴介助加算, mIs記録による入浴介助加算Disable,
                                                 m記録_機能訓練加算, mIs記録による機能訓練加算Disable, クライアントForm.dateカレンダー)
        ' The record-related call above receives the m記録_ fields and flags and the calendar. Here
        ' the date list is resized to 0–31 so later code can index it by day.
        ReDim m提供票日付リスト(31)
        ' A caller-supplied list locks the calendar and is copied day by day. The supplied array
        ' must reach index 31, or the copy throws.
        If (i提供票_日付リスト Is Nothing) = False Then
            クライアントForm.dateカレンダー.Enabled = False
            For i日 As Integer = 1 To 31
                m提供票日付リスト(i日) = i提供票_日付リスト(i日)
            Next
        End If
        ' The per-day 要介護 list must also reach index 31; it is read again by day in
        ' Createサービス種類別スケジュール.
        For i日 As Integer = 1 To 31
            m要介護度リスト(i日) = riyosyaInf.保険証情報.要介護リスト(i日)
        Next
    End Sub
#End Region

#Region "フォーム部品プロパティ"
    ''' <summary>
    ''' The property block maps each base-class role onto a concrete control of this form. These
    ''' mappings are the only link between roles and the generically named controls such as
    ''' RadioButton395, so a designer rename must be mirrored here.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_base背景() As PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_picタイトル() As PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル() As Label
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
    Public Overrides ReadOnly Property 画面_lbl時間間隔() As Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property
    ''' <summary>
    ''' No panel is supplied for the start-day label; base code receives Nothing for this role and
    ''' for 画面_lbl終了日.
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
            Return クライアントForm.lblMsg
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl単位数() As Label
        Get
            Return クライアントForm.lbl単位数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl事業所名称() As Label
        Get
            Return クライアントForm.lbl事業所名称
        End Get
    End Property

    'ボタン関連
    Public Overrides ReadOnly Property 画面_OK_ボタン() As Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Cancel_ボタン() As Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_削除_ボタン() As Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_ツールチップ() As ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property

    '給付単位関連
    Public Overrides ReadOnly Property 画面_給付単位_１ヶ月() As RadioButton
        Get
            Return クライアントForm.radio給付単位_１ヶ月
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_給付単位_日割り() As RadioButton
        Get
            Return クライアントForm.radio給付単位_日割り
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_cmb日割_開始日() As ComboBox
        Get
            Return クライアントForm.cmb日割_開始日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_cmb日割_終了日() As ComboBox
        Get
            Return クライアントForm.cmb日割_終了日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl日割_期間() As Label
        Get
            Return クライアントForm.lbl日割り期間
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算() As CheckBox
        Get
            Return クライアントForm.chk若年性認知症ケア加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_なし() As RadioButton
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

    ''' <summary>
    ''' The service-provision-strengthening options map to RadioButton395, 394, 393 and 11 in that
    ''' order (なし, Ⅰイ, Ⅰロ, Ⅱ).
    ''' </summary>
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし() As RadioButton
        Get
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
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ() As RadioButton
        Get
            Return クライアントForm.RadioButton11
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域() As Panel
        Get
            Return クライアントForm.Panel5
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_中山間地域利用者() As CheckBox
        Get
            Return クライアントForm.CheckBox4
        End Get
    End Property
    ''' <summary>
    ''' The treatment-improvement options なし through Ⅳ map to RadioButton1–4 and 10; only Ⅴ has a
    ''' descriptive control name.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし() As RadioButton
        Get
            Return クライアントForm.RadioButton1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ() As RadioButton
        Get
            Return クライアントForm.RadioButton2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ() As RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ() As RadioButton
        Get
            Return クライアントForm.RadioButton4
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ() As RadioButton
        Get
            Return クライアントForm.RadioButton10
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As RadioButton
        Get
            Return クライアントForm.rb処遇改善加算Ⅴ
        End Get
    End Property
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
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算() As Panel
        Get
            Return クライアントForm.pnl特定処遇改善加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_同一建物居住減算() As CheckBox
        Get
            Return クライアントForm.CheckBox5
        End Get
    End Property
    ''' <summary>
    ''' RadioButton5–9 are the selective-service options. s_set選択的サービス関連 uses them directly to keep
    ''' them exclusive with the three individual 加算 checkboxes.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_なし() As RadioButton
        Get
            Return クライアントForm.RadioButton5
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_Ⅰ１() As RadioButton
        Get
            Return クライアントForm.RadioButton6
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_Ⅰ２() As RadioButton
        Get
            Return クライアントForm.RadioButton7
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_Ⅰ３() As RadioButton
        Get
            Return クライアントForm.RadioButton8
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_Ⅱ() As RadioButton
        Get
            Return クライアントForm.RadioButton9
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_栄養スクリーニング加算() As CheckBox
        Get
            Return クライアントForm.chk栄養スクリーニング加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_栄養スクリーニング前回算定年月() As Label
        Get
            Return クライアントForm.lbl栄養スクリーニング前回算定年月
        End Get
    End Property
    ''' <summary>
    ''' The cast throws InvalidCastException if mData holds any other schedule type.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            Return CType(mData.スケジュールデータ, c月間スケジュール66_予防通所リハ)._週間データ用_曜日
        End Get
    End Property
#End Region

#Region "初期表示処理"
    ''' <summary>個別サービス・スケジュール毎にデータを作成し返す</summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本
        ' The new schedule keeps most fields of the current one, but takes its time span, office
        ' cache and 要介護度 from the arguments. Several 加算 values come from base-class members
        ' instead of the current schedule.
        Dim スケジュール As c月間スケジュール66_予防通所リハ = Nothing
        With CType(mData.スケジュールデータ, c月間スケジュール66_予防通所リハ)
            ' The day from d日付関係.日付D_Int of the start date selects the 要介護度. That value must fall
            ' within 0–31, and slot 0 is never filled by the constructor.
            Dim iYouKaigoDo As String = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))
            スケジュール = New c月間スケジュール66_予防通所リハ _
                            (ToInt(.サービス種類), True, .更新キー, jjV2, mData.請求_利用者情報.公費リスト, iYouKaigoDo,
                             サービス開始日時, サービス終了日時, .対象_XX_減算指定, ._s有無_運動器機能向上, ._s有無_栄養改善,
                             ._s有無_口腔機能向上, ._s有無_事業所評価, .Is日割タイプ, .日割_サービス開始日付,
                             .日割_サービス終了日付, .日割_月間リスト, .Is中山間地域_利用者加算, .対象_XX_サービス提供体制強化,
                             .Is若年性認知症利用者受入加算, 加算_選択的サービス複数実施加算, 加算_同一建物居住減算, 加算_介護職員処遇改善加算,
                             加算_栄養スクリーニング加算, ._sリハビリマネジメント加算, ._s生活行為向上リハ実施加算,
                             ._s生活行為向上リハの実施後にリハを継続した場合の減算, 加算_介護職員等特定処遇改善加算, "")
        End With
        Return スケジュール
    End Function
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            ' Controls are resized in code before the initial display so that later visibility and
            ' value changes apply to the adjusted layout.
            InitContorols()     'Formデザイン時にコントロールサイズ調整がずれる為コードで調整
            ' Weekly mode runs its own control setup and leaves the calendar's visibility alone;
            ' monthly mode shows the calendar.
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                InitControls_週間()
            Else
                .dateカレンダー.Visible = True
            End If
        End With
        初期表示処理()
    End Sub
    ''' <summary>
    ''' Drops the form reference; any later property or handler access on this object would then
    ''' fail with a null reference.
    ''' </summary>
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
    ''' The isNew argument is not consulted. The treatment-improvement check runs first, and the
    ''' specific-treatment check runs only when the first one passes.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        If is介護職員処遇改善加算_算定値_未設定() Then
            Return False
        ElseIf is介護職員等特定処遇改善加算_算定要件NG() Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Each of five office settings is compared with its control. When the office value starts with
    ''' "1" and the control is selected, a message is added and the result becomes False. Every
    ''' check runs, so several messages can accumulate; for example, with both 運動器機能 and 栄養改善体制
    ''' starting "1" and both boxes checked, errItems gets two entries. errItems is replaced by a
    ''' fresh list, so it holds only this call's messages.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        _Assert(Not (iキャッシュ_データ Is Nothing), "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        Dim isOK As Boolean = True
        With iキャッシュ_データ
            If "1" = Mid(.詳細_介護予防通所リハ_運動器機能, 1, 1) Then
                If クライアントForm.chk運動器機能向上加算.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("運動器機能向上体制", "なし"))
                    isOK = False
                End If
            End If
            If "1" = Mid(.詳細_介護予防通所リハ_栄養改善体制, 1, 1) Then
                If クライアントForm.chk栄養改善加算.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("栄養改善体制", "なし"))
                    isOK = False
                End If
            End If
            If "1" = Mid(.詳細_介護予防通所リハ_口腔機能, 1, 1) Then
                If クライアントForm.chk口腔機能向上加算.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("口腔機能向上体制", "なし"))
                    isOK = False
                End If
            End If
            If "1" = Mid(.詳細_介護予防通所リハ_リハビリマネジメント加算, 1, 1) Then
                If クライアントForm.chkリハビリマネジメント加算.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("リハビリマネジメント加算", "なし"))
                    isOK = False
                End If
            End If
            If "1" = Mid(.詳細_介護予防通所リハ_生活行為向上リハビリ実施加算, 1, 1) Then
                ' Either non-なし option counts as selecting the rehabilitation-implementation 加算.
                If クライアントForm.rdoリハ実施加算_3月以内.Checked OrElse クライアントForm.rdoリハ実施加算_3月超6月以内.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("生活行為向上リハビリテーション実施加算", "なし"))
                    isOK = False
                End If
            End If
        End With
        Return isOK
    End Function

    ''' <summary>
    ''' These office defaults are filled by クライアントForm_事業所選択後のデフォルト値を設定. Until an office is chosen
    ''' they keep the DateTime default, and the unit-time handler would copy that default into the
    ''' time boxes.
    ''' </summary>
    Private m開始時間_デフォルト値 As DateTime
    Private m終了時間_デフォルト値 As DateTime
    Private m単位1_提供時間_開始_デフォルト値 As DateTime
    Private m単位1_提供時間_終了_デフォルト値 As DateTime
    Private m単位2_提供時間_開始_デフォルト値 As DateTime
    Private m単位2_提供時間_終了_デフォルト値 As DateTime
    Private m単位3_提供時間_開始_デフォルト値 As DateTime
    Private m単位3_提供時間_終了_デフォルト値 As DateTime

    ''' <summary>
    ''' These are office default strings whose first character is compared with "2" in
    ''' クライアントForm_Value_Changed. They are Nothing until an office has been selected.
    ''' </summary>
    Private m運動機能_デフォルト値, m栄養改善_デフォルト値, m口腔機能_デフォルト値, m事業所評価_デフォルト値 As String
    Private mリハビリマネジメント加算_デフォルト値 As String
    Private m生活行為向上リハ実施加算_デフォルト値 As String
    ''' <summary>
    ''' Indexed by day number in クライアントForm_Clickカレンダー日付_クリック前. A non-Nothing entry for a day blocks
    ''' clicking that day.
    ''' </summary>
    Private m記録_〆() As cデータ_サービス開始終了記録         '通所サービス開始前に必要な情報の為選択時にセットする
    Private m記録_入浴介助加算() As cデータ_入浴記録           '●●入浴介助加算を記録に持っている
    ''' <summary>
    ''' When set, 初期表示処理 disables both time boxes and Panel7, so times cannot be edited.
    ''' </summary>
    Private mIs記録による日付Disable As Boolean
    Private mIs記録による入浴介助加算Disable As Boolean
    Private m記録_機能訓練加算() As cデータ_機能訓練記録01_基本        '●●選択的サービス複数実施加算（機能訓練加算）を記録に持っている
    Private mIs記録による機能訓練加算Disable As Boolean

    ''' <summary>
    ''' サービス内容、開始終了日付のセットと事業所選択を行う
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub 初期表示処理()
        ' On this first pass mIsScreen2Dataの処理中 still holds its initial True. The office-default
        ' routine therefore returns right after reading the defaults, and the checkbox values set
        ' below come from the stored schedule instead.
        Dim スケジュール As c月間スケジュール66_予防通所リハ
        With クライアントForm
            スケジュール = CType(mData.スケジュールデータ, c月間スケジュール66_予防通所リハ)
            ' With no office key, the unit-time radios are set up with no times and empty start
            ' and end strings.
            If "" <> スケジュール.FK_事業所 Then
                Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(スケジュール.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
            Else
                'FK_事業所が無い場合
                c吹き出し_月間_16_通所リハ.Set単位別提供時間(.radio単位1_提供時間, .radio単位2_提供時間, .radio単位3_提供時間, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, スケジュール.intサービス種類, "", "")
            End If
            ' Setting this radio raises CheckedChanged, but the handler returns early because the
            ' processing flag is still True.
            .radio給付単位_１ヶ月.Checked = True
            'チェックボックスの設定
            .chk運動器機能向上加算.Checked = "2" = Mid(スケジュール._s有無_運動器機能向上, 1, 1)   '運動器機能向上加算  "2" = "該当"
            .chk栄養改善加算.Checked = "2" = Mid(スケジュール._s有無_栄養改善, 1, 1)   '栄養改善加算  "2" = "該当"
            .chk口腔機能向上加算.Checked = "2" = Mid(スケジュール._s有無_口腔機能向上, 1, 1)   '口腔機能向上加算  "2" = "該当"
            .chk事業所評価加算.Checked = "2" = Mid(スケジュール._s有無_事業所評価, 1, 1)   '事業所評価加算  "2" = "該当"
            'リハビリマネジメント加算
            .chkリハビリマネジメント加算.Checked = cVal.Isあり(スケジュール._sリハビリマネジメント加算)
            '生活行為向上リハビリテーション実施加算
            Select Case ToInt(スケジュール._s生活行為向上リハ実施加算)
                Case 1
                    .rdoリハ実施加算_なし.Checked = True
                Case 2
                    .rdoリハ実施加算_3月以内.Checked = True
                Case 3
                    .rdoリハ実施加算_3月超6月以内.Checked = True
            End Select
            '生活行為向上リハビリテーションを実施した場合に減算
            .chk生活行為向上リハを実施後にリハを継続した場合の減算.Checked = cVal.Isあり(スケジュール._s生活行為向上リハの実施後にリハを継続した場合の減算)

            ' The record flag comes from the record-related call in the constructor.
            .time開始時間.Enabled = Not mIs記録による日付Disable
            .time終了時間.Enabled = Not mIs記録による日付Disable
            .Panel7.Enabled = Not mIs記録による日付Disable

            '新規吹き出しの月単位情報の事業所評価のデフォルト値
            s_set新規吹き出し_月単位情報_デフォルト値()

            'デフォルト値をレコードへ反映してInvokeScreen2Dataを呼び、表示を整える
            初期表示_共通(m提供票日付リスト)
            ' The flag must be cleared before the call, or InvokeScreen2Data would return at once.
            ' After this point control events start recomputing the schedule.
            mIsScreen2Dataの処理中 = False
            Me.InvokeScreen2Data()
        End With
        ' The office list is refreshed only after the schedule has been recomputed, so it reflects
        ' the final record.
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Applies only to a new balloon. The first weekly-plan or monthly-record entry with the same
    ''' service type and office sets the 事業所評価 checkbox. If no entry matches, the box keeps its
    ''' current state. The routine is called from both 初期表示処理 and the office-default routine.
    ''' </summary>
    Private Sub s_set新規吹き出し_月単位情報_デフォルト値()
        Dim スケジュール As c月間スケジュール66_予防通所リハ = CType(mData.スケジュールデータ, c月間スケジュール66_予防通所リハ)
        With クライアントForm
            '新規吹き出しの月単位情報の事業所評価のデフォルト値
            If mIs新規吹き出し Then
                If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                    For Each wp As c週間DB_データ In 請求_利用者情報().DB週間プラン_リスト
                        If wp.Intサービス種類 = スケジュール.intサービス種類 AndAlso wp.FK_サービス事業所 = スケジュール.FK_事業所 Then
                            cVal.ToCheckBox_あり(.chk事業所評価加算, wp.対象_6X_事業所評価)
                            Exit For
                        End If
                    Next
                ElseIf データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
                    For Each mp As c月間DB_データ In 請求_利用者情報()._p予定または実績_月間DBデータ_リスト
                        If mp.Intサービス種類 = スケジュール.intサービス種類 AndAlso mp.FK_サービス事業所 = スケジュール.FK_事業所 Then
                            cVal.ToCheckBox_あり(.chk事業所評価加算, mp.対象_6X_事業所評価)
                            Exit For
                        End If
                    Next
                End If
            End If
        End With
    End Sub

#End Region

#Region "画面 ⇒ Screen2Data  特定処理"
    '1.1.3) Screen2Data(画面 ⇒ スケジュールデータ(レコード)の再計算
    '1.1.3.1 画面情報取得
    '1.1.3.2 前処理
    '1.1.3.3 単位数計算
    '1.1.3.4 各種再計算
    '1.1.3.5 キャッシュデータ再表示  ※ k_is請求ずみとかの表示も連動
    Private mIsScreen2Dataの処理中 As Boolean = True
    ''' <summary>
    ''' Returns True at once while another pass is running, which stops the checkbox changes made
    ''' below from re-entering. The flag is cleared on exit. The result is always True.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If mIsScreen2Dataの処理中 Then Return True
        mIsScreen2Dataの処理中 = True
        ' The exclusivity rule runs before the screen is read, so checkboxes it clears are read
        ' below as unchecked in this same pass.
        s_set選択的サービス関連()
        MyBase.InvokeScreen2Data()
        Dim 開始時間 As String = "", 終了時間 As String = ""
        Dim isUseTanniKanren As Boolean = False
        Dim tanni_nissuA As Integer = 0
        Dim tanni_nissuB As Integer = 0
        Dim service_cord As String = ""
        Dim str_運動機能, str_栄養改善, str_口腔機能, str_事業所評価 As String

        With CType(mData.スケジュールデータ, c月間スケジュール66_予防通所リハ)
            ' Every 加算 string starts as 非該当 and becomes 該当 only when its checkbox is checked.
            str_運動機能 = "1.非該当" : str_栄養改善 = "1.非該当" : str_口腔機能 = "1.非該当" : str_事業所評価 = "1.非該当"

            'サービスコード
            service_cord = ""
            With クライアントForm
                ' OK is disabled at the start of every recomputation.
                .btnOK.Enabled = False
                ' If neither payment-unit radio is checked, the monthly values apply: not prorated
                ' and both day indexes 0.
                If .radio給付単位_１ヶ月.Checked Then isUseTanniKanren = False '給付単位"１ヶ月"
                If .radio給付単位_日割り.Checked Then
                    isUseTanniKanren = True '給付単位"日割り"
                    ' SelectedIndex is -1 when nothing is selected in a combo, and that value is
                    ' stored as is.
                    tanni_nissuA = .cmb日割_開始日.SelectedIndex
                    tanni_nissuB = .cmb日割_終了日.SelectedIndex
                End If
                If .chk運動器機能向上加算.Checked Then str_運動機能 = "2.該当"
                If .chk栄養改善加算.Checked Then str_栄養改善 = "2.該当"
                If .chk口腔機能向上加算.Checked Then str_口腔機能 = "2.該当"
                If .chk事業所評価加算.Checked Then str_事業所評価 = "2.該当"
                '開始時間・終了時間確定
                If DateJpModule.IsDate(.time開始時間.Text) Then 開始時間 = 画面_text開始時間.Text
                If DateJpModule.IsDate(.time終了時間.Text) Then 終了時間 = 画面_text終了時間.Text
            End With
            '****** チェック前処理の終了 *******************************************

            'スケジュールデータへ格納、単位数チェックの為格納
            .Is日割タイプ = isUseTanniKanren    'Screen2Data(吹き出し → スケジュールデータ(月間))
            .日割_サービス開始日付 = tanni_nissuA
            .日割_サービス終了日付 = tanni_nissuB
            ' The day count is end minus start, plus one when the start index is above zero. Start
            ' 3 and end 10 give 7 + 1 = 8. Start 0 and end 10 give 10.
            .日割_日数 = tanni_nissuB - tanni_nissuA
            If tanni_nissuA > 0 Then .日割_日数 += 1
            ._s有無_運動器機能向上 = str_運動機能
            ._s有無_栄養改善 = str_栄養改善
            ._s有無_口腔機能向上 = str_口腔機能
            ._s有無_事業所評価 = str_事業所評価
            ._sリハビリマネジメント加算 = cVal.FromCheckBox_あり(クライアントForm.chkリハビリマネジメント加算)
            ._s生活行為向上リハ実施加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(クライアントForm.rdoリハ実施加算_なし, クライアントForm.rdoリハ実施加算_3月以内, クライアントForm.rdoリハ実施加算_3月超6月以内)
            ._s生活行為向上リハの実施後にリハを継続した場合の減算 = cVal.FromCheckBox_あり(クライアントForm.chk生活行為向上リハを実施後にリハを継続した場合の減算)
            ' The service code is always reset to empty here.
            .サービスコード = service_cord
            'マスタークラスへの入れ込みチェック
            Dim MsgStr As String = ""
            '公費関連のチェック
            If c吹き出し_画面_共通.f_Check公費月途中と月額サービス(請求_利用者情報, .Is日割タイプ,
                                                     mData.スケジュールデータ.intサービス種類, "") Then
            Else
                ' The public-expense check failed, so its message is used and the overlap check
                ' below is skipped.
                MsgStr = c吹き出し_画面_共通.f_Show公費が月途中と月額サービス_メッセージ(請求_利用者情報)
            End If
            ' Overlap is checked only when there is no public-expense message. Any overlap text is
            ' prefixed so the user can tell the two kinds of error apart.
            If "" = MsgStr Then
                MsgStr = Is通所系スケジュールの時間重複チェックOK(mData.スケジュールデータ.サービス種類, mData.スケジュールデータ.FK_事業所,
                                                  mData.スケジュールデータ.サービス開始_日時, mData.スケジュールデータ.サービス終了_日時)
                If "" <> MsgStr Then MsgStr = "スケジュール重複あり - " & MsgStr
            End If

            ' On error the message is kept in the schedule and shown, the unit label is blanked,
            ' and the schedule is not rebuilt.
            If Not MsgStr = "" Then
                'エラーメッセージをスケジュールデータにも格納する。
                '吹き出し上では表示だけ行う。
                .ErrMsg = MsgStr
                With クライアントForm
                    .lblMsg.Text = MsgStr
                    .lbl単位数.Text = ""
                    .picタイトル.Refresh()
                End With
            Else
                ' The field is replaced while the With block still refers to the old schedule
                ' object; nothing after this line in the block uses that object.
                mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
            End If
        End With    'end of スケジュールデータas Nothing

        '▼▼▼▼▼  1.1.3.4 各加算毎の再計算・表示(IsScreen2Dataの処理中チェックは含んでいないので注意) ▼▼▼▼▼
        s_set選択的サービス関連()
        '▲▲▲▲▲  1.1.3.4 各加算毎の再計算・表示 の終了 ▲▲▲▲▲

        mIsScreen2Dataの処理中 = False
        Return True '再表示処理は行わない
    End Function

    ''' <summary>
    ''' Copies the chosen unit's default start and end times from the office into the time boxes.
    ''' The handler does not test Checked, so it also runs when a unit radio is being unchecked.
    ''' </summary>
    Private Sub クライアントForm_単位別サービス提供時間Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            If sender.Equals(.radio単位1_提供時間) Then
                .time開始時間.Text = d日付関係.時間HM(m単位1_提供時間_開始_デフォルト値)
                .time終了時間.Text = d日付関係.時間HM(m単位1_提供時間_終了_デフォルト値)
            End If
            If sender.Equals(.radio単位2_提供時間) Then
                .time開始時間.Text = d日付関係.時間HM(m単位2_提供時間_開始_デフォルト値)
                .time終了時間.Text = d日付関係.時間HM(m単位2_提供時間_終了_デフォルト値)
            End If
            If sender.Equals(.radio単位3_提供時間) Then
                .time開始時間.Text = d日付関係.時間HM(m単位3_提供時間_開始_デフォルト値)
                .time終了時間.Text = d日付関係.時間HM(m単位3_提供時間_終了_デフォルト値)
            End If
        End With
    End Sub
#End Region

#Region "事業所選択後のclientForm設定値"
    ''' <summary>
    ''' Stores the office key and all default times and 加算 strings from the office cache. It sets
    ''' the unit-time radios and the なし rehabilitation option. When no recomputation is under way,
    ''' it also sets the 加算 checkboxes and the time boxes from those defaults.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim スケジュール As c月間スケジュール66_予防通所リハ = CType(mData.スケジュールデータ, c月間スケジュール66_予防通所リハ)
        With スケジュール
            .FK_事業所 = jjV2.PK_サービス事業者
            m開始時間_デフォルト値 = jjV2.詳細_介護予防通所リハ_開始時間
            m終了時間_デフォルト値 = jjV2.詳細_介護予防通所リハ_終了時間
            m単位1_提供時間_開始_デフォルト値 = jjV2.詳細_介護予防通所リハ_単位1_開始時間
            m単位1_提供時間_終了_デフォルト値 = jjV2.詳細_介護予防通所リハ_単位1_終了時間
            m単位2_提供時間_開始_デフォルト値 = jjV2.詳細_介護予防通所リハ_単位2_開始時間
            m単位2_提供時間_終了_デフォルト値 = jjV2.詳細_介護予防通所リハ_単位2_終了時間
            m単位3_提供時間_開始_デフォルト値 = jjV2.詳細_介護予防通所リハ_単位3_開始時間
            m単位3_提供時間_終了_デフォルト値 = jjV2.詳細_介護予防通所リハ_単位3_終了時間

            c吹き出し_月間_16_通所リハ.Set単位別提供時間(クライアントForm.radio単位1_提供時間, クライアントForm.radio単位2_提供時間, クライアントForm.radio単位3_提供時間, m単位1_提供時間_開始_デフォルト値, m単位1_提供時間_終了_デフォルト値, m単位2_提供時間_開始_デフォルト値, m単位2_提供時間_終了_デフォルト値, m単位3_提供時間_開始_デフォルト値, m単位3_提供時間_終了_デフォルト値, .intサービス種類, d日付関係.時間HM(.サービス開始_日時), d日付関係.時間HM(.サービス終了_日時))
        End With

        With クライアントForm
            Dim sV事業所_次の請求年月 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(ToInt(スケジュール.サービス種類))
            Dim workDate As Date = スケジュール.サービス開始_日時
            Dim isNew_次の請求月確認 As Boolean = False
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 OrElse mAdo.isNull_YMD_WeekYMD(スケジュール.サービス開始_日時) Then
            ElseIf mAdo.isNull_YMD_WeekYMD(スケジュール.サービス終了_日時) = False Then
            Else
                'サービス終了日付が未入力の場合、スケジュールは次の請求月の場合もある
                isNew_次の請求月確認 = True
            End If
            If "" <> sV事業所_次の請求年月 AndAlso jjV2.PK_サービス事業者 = sV事業所_次の請求年月 Then
                workDate = mData.請求_利用者情報.請求年月_月初
            End If

            m事業所評価_デフォルト値 = jjV2.詳細_介護予防通所リハ_事業所評価
            ' The management 加算 and rehabilitation-implementation defaults use the billing month
            ' of the user's billing start date, converted with d日付関係.西暦YM_Int.
            mリハビリマネジメント加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_リハ系_リハビリマネジメント加算(スケジュール.intサービス種類, d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初))
            m生活行為向上リハ実施加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_通所リハ_生活行為向上リハビリ実施加算(スケジュール.intサービス種類, d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初))

            ' This is set before the early return, so the なし option is selected even on the
            ' first-display pass.
            .rdoリハ実施加算_なし.Checked = True
            m運動機能_デフォルト値 = jjV2.詳細_介護予防通所リハ_運動器機能
            m栄養改善_デフォルト値 = jjV2.詳細_介護予防通所リハ_栄養改善体制
            m口腔機能_デフォルト値 = jjV2.詳細_介護予防通所リハ_口腔機能
            ' During the first display and inside a recomputation, the routine stops here after
            ' only the defaults have been stored.
            If mIsScreen2Dataの処理中 Then Return

            'デフォルト値をレコードとチェックボックスに代入
            '初期値トレース
            Dim 自社 As Boolean = mCashManager.mJisyaJoho.Is自社_サービス提供事業所(スケジュール.intサービス種類, jjV2.PK_サービス事業者)

            ' A box starts checked only when the office default is 2. In service-provision mode,
            ' or for the company's own office, that result is replaced by the initial-value
            ' setting. For example, an office default of "2" with an initial value of "1" leaves
            ' the box unchecked.
            Dim v01, v02, v03, v04, v05, v08 As Boolean
            v01 = (2 = ToInt(m運動機能_デフォルト値)) : v02 = (2 = ToInt(m栄養改善_デフォルト値)) : v03 = (2 = ToInt(m口腔機能_デフォルト値)) : v04 = (2 = ToInt(m事業所評価_デフォルト値))
            If v01 Then If Isサービス提供モード OrElse 自社 Then v01 = (2 = ToInt(mCashManager.m初期値情報.val対象_66_運動器機能向上))
            If v02 Then If Isサービス提供モード OrElse 自社 Then v02 = (2 = ToInt(mCashManager.m初期値情報.val対象_66_栄養改善加算))
            If v03 Then If Isサービス提供モード OrElse 自社 Then v03 = (2 = ToInt(mCashManager.m初期値情報.val対象_66_口腔機能向上))
            If v04 Then If Isサービス提供モード OrElse 自社 Then v04 = (2 = ToInt(mCashManager.m初期値情報.val対象_66_事業所評価))

            ' Unlike v01–v04, the young-dementia 加算 is forced off when neither service-provision
            ' mode nor the company's own office applies.
            v05 = (2 = ToInt(jjV2.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(スケジュール.intサービス種類, 0, True)))
            If v05 Then
                If Isサービス提供モード OrElse 自社 Then v05 = mCashManager.m初期値情報.val対象_66_若年性認知症利用者受入加算 Else v05 = False
            End If
            v08 = (2 = ToInt(mリハビリマネジメント加算_デフォルト値))
            '●リハビリマネジメント加算は、利用者取得後だが目算ありのためここでは単に，そのままデフォルト
            .chk運動器機能向上加算.Checked = v01
            .chk栄養改善加算.Checked = v02
            .chk口腔機能向上加算.Checked = v03
            .chk事業所評価加算.Checked = v04
            .chk若年性認知症ケア加算.Checked = v05
            .chkリハビリマネジメント加算.Checked = v08

            ' The office start and end times are written only when they are not null dates.
            ' Otherwise the current times remain.
            If Not mAdo.isNullDate(m開始時間_デフォルト値) Then .time開始時間.Text = d日付関係.時間HM(m開始時間_デフォルト値)
            If Not mAdo.isNullDate(m終了時間_デフォルト値) Then .time終了時間.Text = d日付関係.時間HM(m終了時間_デフォルト値)

            '新規吹き出しの月単位情報の事業所評価のデフォルト値
            s_set新規吹き出し_月単位情報_デフォルト値()
        End With
    End Sub

#End Region


#Region "RadioButtonControl-CheckedChangedイベント(ScreenToData)"
    ''' <summary>
    ''' Only the newly checked radio triggers a recomputation, so a pair of radios switching over
    ''' runs it once rather than twice.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rdo As RadioButton = sender
        If rdo.Checked = False Then Return
        If mIsScreen2Dataの処理中 Then Return
        Me.InvokeScreen2Data()
        'スケジュールデータをセットし、コントロールを有効化する
        m事業所リスト.RefreshJigyosyoList()
    End Sub
    ''' <summary>
    ''' A box that is checked while an office is set and that office's default does not start with
    ''' "2" produces a warning. For example, with a default of "1.非該当", checking 栄養改善 shows a
    ''' message containing "(1.非該当)". Unchecking never warns. Every sender, including the proration
    ''' combos, then triggers a recomputation.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If mIsScreen2Dataの処理中 Then Return
        With クライアントForm
            If sender.Equals(.chk運動器機能向上加算) Then
                If .chk運動器機能向上加算.Checked Then
                    If "2" <> Mid(m運動機能_デフォルト値, 1, 1) Then   '「2.該当」の一文字が期待値
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「運動器機能向上体制(" & m運動機能_デフォルト値 & ")」と異なる値を設定しました")
                        End If
                    End If
                End If
            End If
            If sender.Equals(.chk栄養改善加算) Then
                If .chk栄養改善加算.Checked Then
                    If "2" <> Mid(m栄養改善_デフォルト値, 1, 1) Then   '「2.該当」の一文字が期待値
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「栄養改善体制(" & m栄養改善_デフォルト値 & ")」と異なる値を設定しました")
                        End If
                    End If
                End If
            End If
            If sender.Equals(.chk口腔機能向上加算) Then
                If .chk口腔機能向上加算.Checked Then
                    If "2" <> Mid(m口腔機能_デフォルト値, 1, 1) Then   '「2.該当」の一文字が期待値
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「口腔機能向上体制(" & m口腔機能_デフォルト値 & ")」と異なる値を設定しました")
                        End If
                    End If
                End If
            End If
            If sender.Equals(.chk事業所評価加算) Then
                If .chk事業所評価加算.Checked Then
                    If "2" <> Mid(m事業所評価_デフォルト値, 1, 1) Then   '「2.該当」の一文字が期待値
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「事業所評価加算(" & m事業所評価_デフォルト値 & ")」と異なる値を設定しました")
                        End If
                    End If
                End If
            End If
            If sender.Equals(クライアントForm.chkリハビリマネジメント加算) Then
                If クライアントForm.chkリハビリマネジメント加算.Checked Then
                    If "2" <> Mid(mリハビリマネジメント加算_デフォルト値, 1, 1) Then   '「2.該当」の一文字が期待値
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「リハビリマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました")
                        End If
                    End If
                End If
            End If
            ' Both rehabilitation-implementation options are checked against the same office
            ' default.
            If sender.Equals(クライアントForm.rdoリハ実施加算_3月以内) Then
                If クライアントForm.rdoリハ実施加算_3月以内.Checked Then
                    If "2" <> Mid(m生活行為向上リハ実施加算_デフォルト値, 1, 1) Then   '「2.該当」の一文字が期待値
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「生活行為向上リハビリテーション実施加算(" & m生活行為向上リハ実施加算_デフォルト値 & ")」と異なる値を設定しました")
                        End If
                    End If
                End If
            End If
            If sender.Equals(クライアントForm.rdoリハ実施加算_3月超6月以内) Then
                If クライアントForm.rdoリハ実施加算_3月超6月以内.Checked Then
                    If "2" <> Mid(m生活行為向上リハ実施加算_デフォルト値, 1, 1) Then   '「2.該当」の一文字が期待値
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「生活行為向上リハビリテーション実施加算(" & m生活行為向上リハ実施加算_デフォルト値 & ")」と異なる値を設定しました")
                        End If
                    End If
                End If
            End If
        End With
        Me.InvokeScreen2Data()
        'スケジュールデータをセットし、コントロールを有効化する
        m事業所リスト.RefreshJigyosyoList()
    End Sub
    ''' <summary>
    ''' The payment-unit radios go to the radio handler. The 加算 controls and proration combos go to
    ''' the value handler. The unit-time radios only copy default times and do not recompute
    ''' directly.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.radio給付単位_１ヶ月.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio給付単位_日割り.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed

        AddHandler クライアントForm.chk運動器機能向上加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk栄養改善加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk口腔機能向上加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk事業所評価加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio単位1_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
        AddHandler クライアントForm.radio単位2_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
        AddHandler クライアントForm.radio単位3_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click

        AddHandler クライアントForm.chkリハビリマネジメント加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rdoリハ実施加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rdoリハ実施加算_3月以内.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rdoリハ実施加算_3月超6月以内.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk生活行為向上リハを実施後にリハを継続した場合の減算.CheckedChanged, AddressOf クライアントForm_Value_Changed
    End Sub
    ''' <summary>
    ''' The base handler runs first, even while a recomputation is under way. Only then is the guard
    ''' checked.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 Then Return
        Me.InvokeScreen2Data()
        'クライアントFormの始業時間、終業時間のTextBoxが変更された時に呼ばれる。
        'スケジュールデータをセットし、コントロールを有効化する
    End Sub
    ''' <summary>
    ''' The base records the click first, and the schedule is then recomputed from the updated
    ''' screen.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As DateTime, ByVal dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If mIsScreen2Dataの処理中 Then Return
        Me.InvokeScreen2Data()
        'スケジュールデータをセットし、コントロールを有効化する
    End Sub

    ''' <summary>
    ''' The button's string is taken as the day number. That day must lie within the bounds of
    ''' m記録_〆, and a record on that day cancels the click; for example, a record on day 12 blocks
    ''' the button for 12.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付_クリック前(ByVal sender As MyButton, ByRef isCancel As Boolean)
        Dim iキー As Integer = ToInt(sender._My文字列)
        '「記録」が存在する場合、変更できない
        If (Not m記録_〆 Is Nothing) AndAlso (Not m記録_〆(iキー) Is Nothing) Then
            MsgBox(String.Format("{0}日は「〆({1})」記録があるのでクリックできません。", iキー, m記録_〆(iキー)._p記録区分.ToString()), MsgBoxStyle.Exclamation)
            isCancel = True
        End If
    End Sub
#End Region

#Region "選択的サービス関連"
    '当該スケジュール内全事業所リスト.Count < 2 個別機能用
    Private Sub s_set選択的サービス関連()
        With クライアントForm
            If (.RadioButton6.Checked AndAlso .RadioButton6.Focused) OrElse (.RadioButton7.Checked AndAlso .RadioButton7.Focused) OrElse _
                (.RadioButton8.Checked AndAlso .RadioButton8.Focused) OrElse (.RadioButton9.Checked AndAlso .RadioButton9.Focused) Then
                ' A focused, checked selective option clears all three individual checkboxes.
                .chk運動器機能向上加算.Checked = False
                .chk栄養改善加算.Checked = False
                .chk口腔機能向上加算.Checked = False
            ElseIf (.chk運動器機能向上加算.Checked AndAlso .chk運動器機能向上加算.Focused) OrElse (.chk栄養改善加算.Checked AndAlso .chk栄養改善加算.Focused) OrElse _
                (.chk口腔機能向上加算.Checked AndAlso .chk口腔機能向上加算.Focused) Then
                '/2) 上記２・３・４チェックによる変動
                .RadioButton5.Checked = True
            End If
        End With
    End Sub
#End Region

End Class
