' Drives the pop-up editing dialog for one monthly or weekly schedule entry of visiting nursing
' linked with periodic rounds. It wires the form's controls to handlers, loads defaults from the
' chosen provider and from month-level billing data, and writes the screen state back into the
' insurance schedule object held in mData. Control runs from the constructor to
' クライアントForm_Myプログラム開始 and then 初期表示処理; after that, each control change goes through
' クライアントForm_Value_Changed into InvokeScreen2Data, which copies the screen into the data,
' recomputes the schedule and its units, and posts error messages that disable OK. The shared flag
' mIsScreen2Dataの処理中 guards against re-entry: it starts True so nothing recomputes during setup,
' and 初期表示処理 clears it near its end. Choosing a provider goes through クライアントForm_事業所選択後のデフォルト値を設定,
' and OK pushes the result into month-level data and into the other weekly and monthly schedules.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc

''' <summary>
''' The overridden 画面_ properties give the shared base class the concrete controls of
''' f吹き出し_13_訪問看護_定期巡回, so the common logic for times, calendar, daily-rate combos, OK and Cancel
''' runs against this form.
''' </summary>
Public Class c吹き出し_月間_13_訪問看護_定期巡回
    Inherits c吹き出し_画面_共通

    '月間スケジュールのフォーム
    Public WithEvents クライアントForm As f吹き出し_13_訪問看護_定期巡回  'フォーム

    'データ 
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Holds the care level for each day of the month at indexes 1 to 31, copied from the insurance
    ''' card in the constructor; Createサービス種類別スケジュール reads the entry for the service start day, and
    ''' it is passed on when the schedule is propagated after OK.
    ''' </summary>
    Private m要介護度リスト(31) As String
    ''' <summary>
    ''' Holds the selected days of the month at indexes 1 to 31. The constructor sizes it, calendar
    ''' clicks and s_renewカレンダー選択日 refill it from the calendar, and s_renewカレンダー選択日 assigns it back
    ''' as the calendar's selection.
    ''' </summary>
    Private m提供票日付リスト() As Boolean


    Private mIs新規吹き出し As Boolean

    Private m減算行のとき親の本体行_スケジュール As c月間DB_データ
    Private mIsサービス種別のロック As Boolean

    ''' <summary>
    ''' These m減算行クリック時のデフォルト値_ fields are a snapshot of the add-on controls and their month-level
    ''' provider keys. s_save減算行クリックのための吹き出し加算情報 takes it after initial display and after each
    ''' provider selection, and s_show減算行クリック後の加算情報 restores it when CheckBox2 (the
    ''' special-instruction reduction) is checked.
    ''' </summary>
    Private m減算行クリック時のデフォルト値_初回加算 As Boolean
    Private m減算行クリック時のデフォルト値_緊急時加算 As Boolean
    Private m減算行クリック時のデフォルト値_緊急時加算_FK事業所 As String
    Private m減算行クリック時のデフォルト値_特別管理加算 As Boolean
    Private m減算行クリック時のデフォルト値_特別管理加算_FK事業所 As String
    Private m減算行クリック時のデフォルト値_特別管理加算Ⅰ As Boolean
    Private m減算行クリック時のデフォルト値_特別管理加算Ⅱ As Boolean
    Private m減算行クリック時のデフォルト値_退院時共同指導加算 As Boolean
    Private m減算行クリック時のデフォルト値_退院時共同指導加算1 As Boolean
    Private m減算行クリック時のデフォルト値_退院時共同指導加算_FK事業所1 As String
    Private m減算行クリック時のデフォルト値_退院時共同指導加算_指導日1 As Date
    Private m減算行クリック時のデフォルト値_退院時共同指導加算2 As Boolean
    Private m減算行クリック時のデフォルト値_退院時共同指導加算_FK事業所2 As String
    Private m減算行クリック時のデフォルト値_退院時共同指導加算_指導日2 As Date
    Private m減算行クリック時のデフォルト値_介護連携強化加算 As Boolean
    Private m減算行クリック時のデフォルト値_介護連携強化加算_出席日 As Date

    Private m減算行クリック時のデフォルト値_ターミナルケア加算 As Boolean
    Private m減算行クリック時のデフォルト値_ターミナルケア加算_死亡日 As Date

    Private m減算行クリック時のデフォルト値_サービス提供体制加算 As Boolean
    Private m減算行クリック時のデフォルト値_中山間事業所加算 As Boolean
    Private m減算行クリック時のデフォルト値_中山間利用者加算 As Boolean

    '---------------------
    Private mIsScreen2Dataの処理中 As Boolean = True

    Private mIsサービス種別固定フラグ As Boolean = False

    Private m元のサービス種別 As en.訪問看護_定期巡回用サービス種別

    '削除した事業所の次の事業所を選択処理関連

    Private m選択済み_FK_事業所 As String
    Private m施設区分 As String

    ''' <summary>
    ''' Holds the special management category as it stood when the provider was selected. When the
    ''' box is re-checked, クライアントForm_Value_Changed uses it to restore the radio buttons: 2 selects
    ''' Ⅰ and 3 selects Ⅱ.
    ''' </summary>
    Private m特別管理加算区分_設定済み値 As String
    ''' <summary>
    ''' Holds the provider's registered emergency add-on setting for the billing month. A value
    ''' whose first character is not "2" makes checking the box show a warning, and after provider
    ''' selection any value other than 2 clears the box.
    ''' </summary>
    Private m緊急時訪問看護加算_デフォルト値 As String
    ''' <summary>
    ''' Holds the provider's registered special management setting for the billing month. Below 2 it
    ''' clears the box after provider selection; a value of 1 adds a warning when the user checks
    ''' the box.
    ''' </summary>
    Private m特別管理体制_デフォルト値 As String
    ''' <summary>
    ''' Holds the provider's registered nursing-system add-on setting; it is compared only to show a
    ''' warning when that box is checked with a value that does not start with "2".
    ''' </summary>
    Private m看護体制強化加算_デフォルト値 As String


    ''' <summary>
    ''' Set only while クライアントForm_Value_Changed handles one change event, and reset to Nothing
    ''' before and after its call to InvokeScreen2Data. InvokeScreen2Data applies the month-level
    ''' provider bookkeeping for emergency and special management only when the matching field is
    ''' non-Nothing, so those rules react just to the control the user touched.
    ''' </summary>
    Private mCtl_chk緊急時加算 As Control
    Private mCtl_chk特別管理加算 As Control
    Private mCtl_chk退院時共同 As Control
    Private mCtl_chkターミナル As Control

    ''' <summary>
    ''' Gates s_renewカレンダー選択日, which does nothing while this is False; callers raise it around
    ''' calendar clicks and changes to the billing-unit or daily-rate controls.
    ''' </summary>
    Private mIsカレンダーClick As Boolean

    ''' <summary>
    ''' Handlers are attached before mData exists. While mIsScreen2Dataの処理中 is still at its initial
    ''' True, change events only refresh enabled states instead of recomputing. The shared data
    ''' object wraps the passed insurance info in a new monthly schedule object with the user's
    ''' public-expense list.
    ''' </summary>
    Public Sub New(ByVal i介護保険_スケジュール情報 As c介護保険_13訪問看護_定期巡回, ByVal i請求_利用者情報 As c請求_利用者情報,
                   ByVal i提供票_日付リスト() As Boolean)

        ' The first two characters of the service type code filter which providers the provider
        ' list offers.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(i介護保険_スケジュール情報.dbサービス種類, 1, 2)

        クライアントForm = New f吹き出し_13_訪問看護_定期巡回
        ' The previously active client form is saved before this dialog becomes the active one, so
        ' code that works on Run.クライアントForm addresses this form from here on.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        Call Me.AddHandler_Sub()

        Dim jjList As List(Of cItemData) = CreateControlList()

        mData = New c吹き出し_データ_共通(jjList, i請求_利用者情報, New c月間スケジュール13_訪問看護_定期巡回(True, i介護保険_スケジュール情報.db更新キー, i請求_利用者情報.公費リスト, i介護保険_スケジュール情報), Nothing)
        mData.介護保険情報_スケジュールデータ = i介護保険_スケジュール情報

        '注意　これが抜けてて、、月単位XX加算を算定中フラグがFalse

        mData.請求_月単位情報 = i請求_利用者情報._p予定または実績_月単位情報DBデータ
        ' The weekly and monthly lists are kept so the add-on defaults, the reduction check and
        ' the propagation after OK can inspect the user's other schedules this month.
        mData._週間スケジュール_リスト = i請求_利用者情報.DB週間プラン_リスト
        mData._月間スケジュール_リスト = i請求_利用者情報._p予定または実績_月間DBデータ_リスト
        m元のサービス種別 = i介護保険_スケジュール情報._t訪問看護_サービス種別

        クライアントForm.dateカレンダー._Myデフォルト年月 = d日付関係.月初(請求_利用者情報().請求年月_月初)

        ' Index 0 is left unused so day numbers index directly. Without a caller list every day
        ' stays False and the calendar stays editable.
        ReDim m提供票日付リスト(31)
        ' When the caller supplies fixed days, the calendar is locked and days 1 to 31 are copied,
        ' so the caller's array must have at least 32 elements.
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = False '変更不可

            For intD As Integer = 1 To 31
                m提供票日付リスト(intD) = i提供票_日付リスト(intD)
            Next
        End If

        ' Copies each day's care level from the insurance card; a service starting on the 15th
        ' later reads entry 15.
        For intD As Integer = 1 To 31
            Me.m要介護度リスト(intD) = i請求_利用者情報.保険証情報.要介護リスト(intD)
        Next
    End Sub

#Region "Override プロパティ"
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
    Public Overrides ReadOnly Property 画面_lbl時間間隔 As Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property
    ''' <summary>
    ''' This form has no start-date or end-date panel, so the base class receives Nothing for both
    ''' of these properties.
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

    Public Overrides ReadOnly Property 画面_ツールチップ As System.Windows.Forms.ToolTip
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

    Public Overrides ReadOnly Property 画面_lbl日割_期間 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl日割り期間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算 As CheckBox
        Get
            Return クライアントForm.chkサービス提供体制強化加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
        Get
            Return クライアントForm.Panel2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_中山間地域事業所 As CheckBox
        Get
            Return クライアントForm.CheckBox1

        End Get
    End Property
    Public Overrides ReadOnly Property 画面_中山間地域利用者 As CheckBox
        Get
            Return クライアントForm.CheckBox4
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_ターミナルケア加算 As CheckBox
        Get
            Return クライアントForm.chkターミナルケア
        End Get
    End Property

    '=============================
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            ' The weekday string comes from the wrapped schedule; the DirectCast throws if
            ' mData.スケジュールデータ holds a different schedule type.
            Return DirectCast(mData.スケジュールデータ, c月間スケジュール13_訪問看護_定期巡回).介護保険情報_13訪問看護_定期巡回.db曜日
        End Get
    End Property
#End Region
#Region "Override Create"
    ''' <summary>
    ''' Writes the chosen start and end into the shared insurance info, sets the care level of the
    ''' start day, and copies the satellite. In the assignment-results tab it also recomputes
    ''' whether the month has an associate-nurse schedule. It then replaces mData.スケジュールデータ with a
    ''' new wrapper, so callers must use the returned object rather than a reference taken earlier.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本
        Dim i介護保険_スケジュール情報 As c介護保険_13訪問看護_定期巡回 = mData.介護保険情報_スケジュールデータ
        '2021/01/25追加
        Dim sV需要調整_要介護度 As String = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))
        '2021/01/25追加
        With i介護保険_スケジュール情報
            .dbサービス開始日時 = サービス開始日時
            .dbサービス終了日時 = サービス終了日時

            '2021/01/25追加
            ._pM要介護度 = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))
            .FK_サテライト = mData.スケジュールデータ.FK_サテライト

            ' The associate-nurse flag is rebuilt only in the assignment-results sheet; in other
            ' tabs it keeps whatever value the insurance info already had.
            If Run.MinorNo = en.タブシート_番号.実績管理_アサインPro実績 Then
                ' The flag is reset first so a True from an earlier pass cannot survive when no
                ' associate-nurse schedule remains.
                i介護保険_スケジュール情報._pIs月内で准看護師スケジュールあり = False

                Dim 月間スケジュールList As List(Of c月間DB_データ) = c月間DB_データ.f_do指定サービス種類と事業所による月間スケジュール_リスト作成(mData._月間スケジュール_リスト, i介護保険_スケジュール情報._pサービス種類, i介護保険_スケジュール情報.dbFK_サービス事業所, True, "", Integer.MinValue, Integer.MinValue)

                For Each 月間1行 As c月間DB_データ In 月間スケジュールList
                    ' The row being edited is skipped so its stored qualifier does not count; the
                    ' qualifier currently chosen on the form is checked separately below, after
                    ' the loop.
                    If mData.スケジュールデータ.更新キー = 月間1行.更新キー Then
                        Continue For
                    End If
                    If cVal.Is資格者区分_01准看護師(月間1行.対象_13_資格者区分) Then
                        i介護保険_スケジュール情報._pIs月内で准看護師スケジュールあり = True
                        Exit For
                    End If
                Next

                ' Even if no other row in the month qualifies, choosing the associate-nurse
                ' qualifier on this form sets the flag.
                If cVal.Is資格者区分_01准看護師(CStr(クライアントForm.cmb資格者区分.SelectedItem)) Then
                    i介護保険_スケジュール情報._pIs月内で准看護師スケジュールあり = True
                End If

            End If

        End With
        ' A new wrapper is built each call around the same insurance info object, carrying the
        ' update key and the public-expense list.
        mData.スケジュールデータ = New c月間スケジュール13_訪問看護_定期巡回(True, i介護保険_スケジュール情報.db更新キー, mData.請求_利用者情報.公費リスト, i介護保険_スケジュール情報)
        Return mData.スケジュールデータ
    End Function
#End Region
#Region "クライアントForm 基本"
    ''' <summary>
    ''' Initialises the controls and switches layout for weekly or monthly mode; 初期表示処理 then fills
    ''' values and lowers the re-entry flag.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        Dim thisF As f吹き出し_13_訪問看護_定期巡回 = クライアントForm

        Me.InitContorols()

        ' Weekly plans get a weekly layout; monthly entries show the day-selection calendar.
        If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            Me.InitControls_週間()
        Else
            thisF.dateカレンダー.Visible = True
        End If

        Me.初期表示処理()
        thisF = Nothing
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

#End Region
#Region "Override Func"
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Always returns True; this dialog marks invalid input by disabling OK through s_setエラーステータス
    ''' instead.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function
    ''' <summary>
    ''' The base OK processing runs first, then the edited add-on state is pushed into month-level
    ''' data and into the user's other schedules.
    ''' </summary>
    Public Overrides Sub btnOK_Click_Extra()
        MyBase.btnOK_Click_Extra()

        Me.s_do吹き出しClose後のスケジュール情報を反映()
    End Sub
    Private Sub s_do吹き出しClose後のスケジュール情報を反映()
        ' Month-level data must be updated from this schedule's nursing add-ons before
        ' propagation, because the propagation call below receives that same month-level object.
        mData.介護保険情報_スケジュールデータ.s_Set医療系_介護保険情報To月単位情報(mData.請求_月単位情報)

        ' A new 32-element array, indexes 0 to 31, is passed into the propagation call.
        Dim str24hとJST24h(31) As String
        mData.介護保険情報_スケジュールデータ.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(mData.スケジュールデータ, mData._週間スケジュール_リスト, mData._月間スケジュール_リスト, m要介護度リスト, mData.請求_月単位情報, str24hとJST24h)

    End Sub

    ''' <summary>
    ''' Asserts that the provider data is not Nothing, resets errItems to an empty list and returns
    ''' True; it adds no provider-specific checks.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean

        _Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        Dim rtn As Boolean = True

        Dim sErrMsg As String = ""

        'スケジュールデータと交換

        Dim i訪問看護月間スケジュールデータ As c月間スケジュール13_訪問看護_定期巡回 = DirectCast(mData.スケジュールデータ, c月間スケジュール13_訪問看護_定期巡回)

        With iキャッシュ_データ
        End With

        Return rtn
    End Function

    ''' <summary>
    ''' Selects the first combo item whose ToInt value equals that of value. A blank value matches
    ''' only the blank item, and the blank item is skipped when value is set. If nothing matches,
    ''' the current selection is left as it is.
    ''' </summary>
    Private Sub ToComboBox資格者区分(ByVal combo As ComboBox, ByVal value As String)

        For Each itm As Object In combo.Items
            Dim iList As String = CType(itm, String)
            If ("" = iList) And ("" = value) Then
            ElseIf "" = iList Then '空白行なのにvalueが設定されていたらスルー
                Continue For
            ElseIf ToInt(iList, False) <> ToInt(value, False) Then
                Continue For
            End If

            combo.SelectedItem = iList
            Exit Sub 'isEnd
        Next

    End Sub

#End Region

    ''' <summary>
    ''' Order matters here. Provider defaults come first, then billing unit, reduction and add-on
    ''' controls. The re-entry flag is lowered and InvokeScreen2Data runs once, and only then is the
    ''' snapshot for the reduction taken, so the snapshot reflects the fully initialised screen.
    ''' </summary>
    Public Sub 初期表示処理()
        Dim thisF As f吹き出し_13_訪問看護_定期巡回 = クライアントForm
        Dim i介護保険_スケジュール As c介護保険_13訪問看護_定期巡回 = mData.介護保険情報_スケジュールデータ
        Dim i訪問看護月間スケジュールデータ As c月間スケジュール13_訪問看護_定期巡回 = mData.スケジュールデータ

        ' When a provider is already set, its defaults are applied first; that call rebuilds the
        ' satellite combo items, so the satellite can only be selected afterwards.
        If "" <> i介護保険_スケジュール.dbFK_サービス事業所 Then
            Dim jjV2 As cCashJigyosyo = i介護保険_スケジュール._pCash事業所情報
            Me.クライアントForm_事業所選択後のデフォルト値を設定(jjV2)

            thisF.cmbサテライト情報.SelectedValue = i訪問看護月間スケジュールデータ.FK_サテライト
        Else
            thisF.radio給付単位_１ヶ月.Checked = True
        End If

        ' An entry that should open as daily-rate marks the schedule as daily type; otherwise the
        ' one-month radio is forced on.
        If i介護保険_スケジュール._pIs吹き出し表示_初期値は日割 Then
            i訪問看護月間スケジュールデータ.Is日割タイプ = True
        Else
            thisF.radio給付単位_１ヶ月.Checked = True
        End If


        '-------------------------
        thisF.CheckBox2.Checked = (i介護保険_スケジュール._t訪問看護_サービス種別 = en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算)

        Call ToComboBox資格者区分(thisF.cmb資格者区分, i介護保険_スケジュール.db資格者区分)


        Call cVal.ToCheckBox_あり(thisF.chk初回加算, i介護保険_スケジュール._Is一月全体での初回加算有無)

        Call cVal.ToCheckBox_あり(thisF.chk看護介護職員連携加算, cVal.Isあり(i介護保険_スケジュール.db介護連携強化加算))
        thisF.date出席日._My日付 = i介護保険_スケジュール.db出席日

        Call cVal.ToCheckBox_あり(thisF.CheckBox1, en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算 = i介護保険_スケジュール._t訪問看護_サービス種別)


        ' Enabled states are refreshed here so the add-on boxes set below start from the right
        ' enabled state for reduction and weekly mode.
        Call Me.s_setコントロール有効_無効()
        '---------------------------
        thisF.chk緊急時訪問加算.Checked = If("" = i介護保険_スケジュール._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 OrElse
                                            i介護保険_スケジュール.dbFK_サービス事業所 <> i介護保険_スケジュール._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所, 0, 1)

        ' The If(…, 0, 1) results convert to True only when the month-level record names this
        ' schedule's provider. For example, an emergency record for provider A on a schedule for
        ' provider B gives 0, so the box stays unchecked.
        thisF.chk特別管理加算.Checked = If(False = i介護保険_スケジュール._p13看護系_Is特別管理加算を算定() OrElse
                                            i介護保険_スケジュール._p13看護系_特別管理加算_月単位情報_FK_事業所 <> i介護保険_スケジュール.dbFK_サービス事業所, 0, 1)
        If thisF.chk特別管理加算.Checked Then
            ' The stored category sets radio Ⅰ or Ⅱ only when the box is checked; otherwise both
            ' radios are cleared and disabled.
            cVal.ToRadioButton_なし_Ⅰ_Ⅱ(Nothing, thisF.rdo特別管理加算Ⅰ, thisF.rdo特別管理加算Ⅱ, i介護保険_スケジュール._p13看護系_特別管理加算_区分)
        Else
            thisF.rdo特別管理加算Ⅰ.Checked = False
            thisF.rdo特別管理加算Ⅱ.Checked = False
            thisF.rdo特別管理加算Ⅰ.Enabled = False
            thisF.rdo特別管理加算Ⅱ.Enabled = thisF.rdo特別管理加算Ⅰ.Enabled
        End If

        ' The discharge controls are loaded from the insurance info first. The main box is then
        ' overridden: it is unchecked when first-visit is checked or when the month is not
        ' computing the discharge add-on.
        Call cVal.ToControls退院時共同指導加算(thisF.chk退院時共同指導加算, thisF.chk退院時共同指導加算_1回目, thisF.date退院時共同指導加算1回目_指導日, thisF.chk退院時共同指導加算_2回目, thisF.date退院時共同指導加算2回目_指導日, thisF.chk初回加算, i介護保険_スケジュール)
        thisF.chk退院時共同指導加算.Checked = If(thisF.chk初回加算.Checked OrElse Not 請求_利用者情報()._p予定または実績_月単位情報DBデータ._pIs退院時共同指導加算を算定中, 0, 1)
        ' Weekly plans cannot carry the discharge add-on, so its box and the panel of rounds are
        ' disabled.
        If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            thisF.chk退院時共同指導加算.Enabled = False
            thisF.zBase退院時共同指導加算_回数など.Enabled = False
        End If

        Dim panel_Visible As Boolean = False
        ' The terminal-care panel is shown only in the results-management tab and only while no
        ' provider is recorded for terminal care in the month's actual data.
        If Run.MajorNo = en.タブボタン_番号.実績管理 Then

            If "" = 請求_利用者情報().DB月単位情報_実績.ターミナルケア算定_FK_事業所 Then
                panel_Visible = True
            End If
        End If
        thisF.panelターミナルケア.Visible = panel_Visible
        thisF.date死亡日._My日付 = i介護保険_スケジュール._p13看護系_ターミナルケア加算_月単位情報_死亡日

        ' Terminal care starts checked only when a provider is chosen and the month-level terminal
        ' provider is that same provider.
        thisF.chkターミナルケア.Checked = If("" = i介護保険_スケジュール.dbFK_サービス事業所 OrElse
                                            i介護保険_スケジュール._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 <> i介護保険_スケジュール.dbFK_サービス事業所, 0, 1)

        thisF.chk看護体制強化加算.Enabled = False '仕様変更でやめた
        '---------------------------

        i訪問看護月間スケジュールデータ.対象_XX_中山間地域事業所 = i介護保険_スケジュール.db中山間事業所加算
        i訪問看護月間スケジュールデータ.対象_XX_中山間地域利用者 = i介護保険_スケジュール.db中山間利用者加算

        '-----------------------

        Call Me.初期表示_共通(m提供票日付リスト)

        ' In the assignment-results sheet the daily-rate start and end days cannot be changed.
        If Run.MinorNo = en.タブシート_番号.実績管理_アサインPro実績 Then
            thisF.cmb日割_開始日.Enabled = False
            thisF.cmb日割_終了日.Enabled = False
        End If

        '空の状態なのに算定中フラグだけtrueだった場合ここはみないから
        If "" <> i介護保険_スケジュール.dbFK_サービス事業所 Then
            ' Month-level add-on defaults are loaded only for an entry with a provider, since
            ' without one there are no matching rows to copy from.
            Me.s_set月単位のXX加算_デフォルト値()
        End If

        ' The flag must be lowered before the call, or InvokeScreen2Data would return at once
        ' without copying anything.
        mIsScreen2Dataの処理中 = False
        Me.InvokeScreen2Data()

        Me.s_set退院時共同指導加算_ツールチップ()

        '----------------------
        Me.s_save減算行クリックのための吹き出し加算情報(i介護保険_スケジュール)

        ' If a daily-rate start day is already chosen, the calendar is refreshed. mIsカレンダーClick is
        ' raised around the call because s_renewカレンダー選択日 does nothing without it.
        If thisF.cmb日割_開始日.Enabled = True AndAlso 0 < thisF.cmb日割_開始日.SelectedIndex Then
            mIsカレンダーClick = True
            Me.s_renewカレンダー選択日()
            mIsカレンダーClick = False
        End If

        ' An existing schedule cannot switch the special-instruction reduction on or off.
        If i介護保険_スケジュール._pIs新規スケジュール = False Then
            thisF.CheckBox2.Enabled = False
        End If

        thisF = Nothing
        m事業所リスト.RefreshJigyosyoList()
    End Sub

#Region "＃Screen2Data"
    ''' <summary>
    ''' Core screen-to-data pass. It returns True at once while the flag is up; otherwise it raises
    ''' the flag, copies the controls into the insurance info, applies the one-provider-per-month
    ''' rules, and checks the required dates and the reduction precondition. It then either shows a
    ''' public-expense message or recomputes units and posts validation errors. It always returns
    ''' True.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        Dim i介護保険_スケジュール情報 As c介護保険_13訪問看護_定期巡回 = DirectCast(Me.mData.介護保険情報_スケジュールデータ, c介護保険_13訪問看護_定期巡回)
        If mIsScreen2Dataの処理中 Then Return True
        mIsScreen2Dataの処理中 = True
        Call MyBase.InvokeScreen2Data()

        Dim thisF As f吹き出し_13_訪問看護_定期巡回 = クライアントForm
        ' OK is disabled up front, and every later s_setエラーステータス call disables it again, so OK can
        ' be enabled only by a pass where recomputation succeeds and no error follows.
        thisF.btnOK.Enabled = False

        '-----
        If thisF.radio給付単位_１ヶ月.Checked = True Then
            i介護保険_スケジュール情報.dbM日割_開始日付 = 0
            i介護保険_スケジュール情報.dbM日割_終了日付 = 0
        Else
            i介護保険_スケジュール情報.dbM日割_開始日付 = thisF.cmb日割_開始日.SelectedIndex
            i介護保険_スケジュール情報.dbM日割_終了日付 = thisF.cmb日割_終了日.SelectedIndex
        End If

        ' The service kind defaults to a normal visit and is switched to the special-instruction
        ' reduction only when CheckBox2 is checked.
        i介護保険_スケジュール情報.dbサービス種別 = en.enumToString(en.訪問看護_定期巡回用サービス種別.訪問, True)
        If thisF.CheckBox2.Checked = True Then
            i介護保険_スケジュール情報.dbサービス種別 = en.enumToString(en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算, True)
        End If

        i介護保険_スケジュール情報.FK_サテライト = selectedValueCmbサテライト情報(クライアントForm.cmbサテライト情報)

        i介護保険_スケジュール情報.db資格者区分 = CStr(thisF.cmb資格者区分.SelectedItem)
        ' An empty qualifier becomes an error message after recomputation.
        Dim is資格者区分選択なし As Boolean = ("" = i介護保険_スケジュール情報.db資格者区分)
        i介護保険_スケジュール情報.db初回加算 = cVal.To_1なし_or_2あり(thisF.chk初回加算.Checked)
        i介護保険_スケジュール情報.db介護連携強化加算 = cVal.To_1なし_or_2あり(thisF.chk看護介護職員連携加算.Checked)
        ' When the linkage add-on is off, the attendance date is cleared on screen before it is
        ' copied, so a stale date is not saved.
        If thisF.chk看護介護職員連携加算.Checked Then
        Else
            'チェックOFFの時nullをセット
            thisF.date出席日._My日付 = Nothing
        End If
        i介護保険_スケジュール情報.db出席日 = thisF.date出席日._My日付

        i介護保険_スケジュール情報.db看護体制強化加算 = cVal.To_1なし_or_2あり(thisF.chk看護体制強化加算.Checked)

        i介護保険_スケジュール情報.dbサービス提供体制加算 = cVal.FromCheckBox_あり(画面_サービス提供強化加算)

        '# 2015/04/01
        i介護保険_スケジュール情報.db処遇改善加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(画面_介護職員処遇改善加算_なし,
                                                                 画面_介護職員処遇改善加算_Ⅰ, 画面_介護職員処遇改善加算_Ⅱ, 画面_介護職員処遇改善加算_Ⅲ)

        i介護保険_スケジュール情報.db中山間事業所加算 = cVal.FromCheckBox_該当(画面_中山間地域事業所)
        i介護保険_スケジュール情報.db中山間利用者加算 = cVal.FromCheckBox_該当(画面_中山間地域利用者)

        '緊急時訪問看護加算----
        Dim is緊急時加算 As Boolean = (Me.mCtl_chk緊急時加算 IsNot Nothing)
        ' Runs only for the emergency box the user just touched. If it is checked and no provider
        ' is recorded, this provider claims it. If another provider already holds it, the box is
        ' unchecked, because only one provider per month may hold it. If it is unchecked and this
        ' provider held it, the claim is released.
        If is緊急時加算 Then
            If thisF.chk緊急時訪問加算.Checked Then
                If "" = i介護保険_スケジュール情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
                    i介護保険_スケジュール情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = i介護保険_スケジュール情報.dbFK_サービス事業所
                Else
                    If i介護保険_スケジュール情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 <> i介護保険_スケジュール情報.dbFK_サービス事業所 Then
                        ' Unchecking here fires CheckedChanged again, but the raised flag limits
                        ' that nested event to an enabled-state refresh.
                        thisF.chk緊急時訪問加算.Checked = False
                    End If
                End If
            Else
                If i介護保険_スケジュール情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = i介護保険_スケジュール情報.dbFK_サービス事業所 Then
                    i介護保険_スケジュール情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = ""
                End If
            End If
        End If

        '------特別管理加算----
        Dim is特別管理加算の区分_選択なし As Boolean = False
        Dim is特別管理加算 As Boolean = (Me.mCtl_chk特別管理加算 IsNot Nothing)
        ' Same one-provider-per-month bookkeeping as for emergency visits. When this provider
        ' newly claims special management without choosing Ⅰ or Ⅱ, that is flagged as an error.
        If is特別管理加算 Then
            If thisF.chk特別管理加算.Checked Then
                If "" = i介護保険_スケジュール情報._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
                    i介護保険_スケジュール情報._p13看護系_特別管理加算_月単位情報_FK_事業所 = i介護保険_スケジュール情報.dbFK_サービス事業所
                    If (thisF.rdo特別管理加算Ⅰ.Checked OrElse thisF.rdo特別管理加算Ⅱ.Checked) = False Then
                        is特別管理加算の区分_選択なし = True
                    End If
                Else
                    If i介護保険_スケジュール情報._p13看護系_特別管理加算_月単位情報_FK_事業所 <> i介護保険_スケジュール情報.dbFK_サービス事業所 Then
                        thisF.chk特別管理加算.Checked = False
                    End If
                End If
            Else
                If i介護保険_スケジュール情報._p13看護系_特別管理加算_月単位情報_FK_事業所 = i介護保険_スケジュール情報.dbFK_サービス事業所 Then
                    i介護保険_スケジュール情報._p13看護系_特別管理加算_月単位情報_FK_事業所 = ""
                End If
            End If
        End If

        ' With the box checked and a provider chosen, the category is recomputed from the radios;
        ' it is emptied first, so the result comes only from the current radio state.
        If thisF.chk特別管理加算.Checked And "" <> mData.スケジュールデータ.FK_事業所 Then
            'DefaultでチェックがOnのshowの初期表示時に通ってこれは通過される 初期ステータスには常にセットされる
            i介護保険_スケジュール情報._p13看護系_特別管理加算_区分 = ""
            i介護保険_スケジュール情報._p13看護系_特別管理加算_区分 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(Nothing, thisF.rdo特別管理加算Ⅰ, thisF.rdo特別管理加算Ⅱ)
        End If

        ' The missing-category check is repeated whatever control fired, so any change leaves the
        ' error in place until Ⅰ or Ⅱ is chosen.
        If thisF.chk特別管理加算.Checked Then
            If (thisF.rdo特別管理加算Ⅰ.Checked OrElse thisF.rdo特別管理加算Ⅱ.Checked) = False Then
                is特別管理加算の区分_選択なし = True
            End If
        End If

        '----退院時共同指導加算----
        Dim 算定不可能だが指定した_1回目 As Boolean = False
        ' Before these checks, when a provider is set, the discharge controls are written into the
        ' insurance info and read straight back, so the screen shows the values the shared helper
        ' stored.
        Dim 算定不可能だが指定した_2回目 As Boolean = False
        '======================
        If i介護保険_スケジュール情報.dbFK_サービス事業所 <> "" Then
            '注意コレをこの行で、してないと他の加算の値を反映してしまう
            cVal.FromControls退院時共同指導加算(thisF.chk退院時共同指導加算, thisF.chk退院時共同指導加算_1回目, thisF.date退院時共同指導加算1回目_指導日,
                            thisF.chk退院時共同指導加算_2回目, thisF.date退院時共同指導加算2回目_指導日, thisF.chk初回加算, i介護保険_スケジュール情報)

            'フォームからデータへもどすコメントも考慮する必要がある

            cVal.ToControls退院時共同指導加算(thisF.chk退院時共同指導加算, thisF.chk退院時共同指導加算_1回目, thisF.date退院時共同指導加算1回目_指導日,
                            thisF.chk退院時共同指導加算_2回目, thisF.date退院時共同指導加算2回目_指導日, thisF.chk初回加算, i介護保険_スケジュール情報)
        End If

        ' A round is flagged as missing its guidance date only when the main box is enabled and
        ' checked, the round is checked, and that round's month-level record names this service
        ' type and this provider.
        If thisF.chk退院時共同指導加算.Enabled AndAlso thisF.chk退院時共同指導加算.Checked Then

            If thisF.chk退院時共同指導加算_1回目.Checked Then
                If i介護保険_スケジュール情報._p13看護系_退院時共同指導加算_月単位情報_サービス種類1 = i介護保険_スケジュール情報._pサービス種類 Then
                    If i介護保険_スケジュール情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 = i介護保険_スケジュール情報.dbFK_サービス事業所 Then
                        If mAdo.isNullDate(thisF.date退院時共同指導加算1回目_指導日._My日付) Then
                            With クライアントForm
                                算定不可能だが指定した_1回目 = True
                            End With
                        End If
                    End If
                End If
            End If

            If thisF.chk退院時共同指導加算_2回目.Checked Then
                If i介護保険_スケジュール情報._p13看護系_退院時共同指導加算_月単位情報_サービス種類2 = i介護保険_スケジュール情報._pサービス種類 Then
                    If i介護保険_スケジュール情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2 = i介護保険_スケジュール情報.dbFK_サービス事業所 Then
                        If mAdo.isNullDate(thisF.date退院時共同指導加算2回目_指導日._My日付) Then
                            With クライアントForm
                                算定不可能だが指定した_2回目 = True
                            End With
                        End If
                    End If
                End If
            End If

        End If


        Dim はターミナル加算算定済み日付未入力 As Boolean = False
        ' Only a visible terminal-care box takes part. Checked claims the add-on for this provider
        ' and requires a death date; unchecked releases the provider and clears any date shown on
        ' screen.
        If thisF.chkターミナルケア.Visible Then
            If thisF.chkターミナルケア.Checked Then
                i介護保険_スケジュール情報._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 = i介護保険_スケジュール情報.dbFK_サービス事業所
                If mAdo.isNullDate(thisF.date死亡日._My日付) Then
                    はターミナル加算算定済み日付未入力 = True
                Else
                    i介護保険_スケジュール情報._p13看護系_ターミナルケア加算_月単位情報_死亡日 = thisF.date死亡日._My日付
                End If
            Else
                i介護保険_スケジュール情報._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 = ""

                If mAdo.isNullDate(thisF.date死亡日._My日付) Then
                Else
                    thisF.date死亡日._My日付 = Nothing

                End If
            End If
        End If

        '定期巡回単独
        '** 退院時加算 or 緊急時加算のときは非表示
        Dim shown定期巡回特別指示減算 As Boolean = False
        If i介護保険_スケジュール情報.dbFK_サービス事業所 <> "" Then
            If thisF.CheckBox2.Checked Then
                Dim is定期巡周単独の通常スケジュールあり As Boolean = False
                ' This flag starts equal to CheckBox2.Checked, which is True inside this branch,
                ' so the result below reduces to: show the error unless another row of
                ' normal-visit kind exists. For example, a provider whose only other rows are
                ' reductions gets the error.
                Dim is通常定期巡回スケジュールを作成済 As Boolean = thisF.CheckBox2.Checked


                For Each 月間1行 As c月間DB_データ In mData._月間スケジュール_リスト

                    If i介護保険_スケジュール情報._pサービス種類 <> 月間1行.Intサービス種類 Then Continue For
                    If i介護保険_スケジュール情報.dbFK_サービス事業所 <> 月間1行.FK_サービス事業所 Then Continue For
                    ' Rows count only when service type, provider and satellite all match, and the
                    ' row being edited is skipped by its update key.
                    If i介護保険_スケジュール情報.FK_サテライト <> 月間1行.FK_サテライト Then Continue For 'サテライトも考慮

                    If i介護保険_スケジュール情報.db更新キー = 月間1行.更新キー Then Continue For

                    If ToInt(月間1行.対象_13_サービス種別, False) = en.訪問看護_定期巡回用サービス種別.訪問 Then
                        is定期巡周単独の通常スケジュールあり = True
                    ElseIf ToInt(月間1行.対象_13_サービス種別, False) = en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算 Then
                        is通常定期巡回スケジュールを作成済 = True
                    End If
                Next
                shown定期巡回特別指示減算 = If(Not is通常定期巡回スケジュールを作成済 OrElse is定期巡周単独の通常スケジュールあり, False, True)
            End If
        End If

        '---- 介護連携強化加算の会議出席日が未入力 ----
        Dim is介護連携強化加算の会議出席日が未入力 As Boolean = False
        ' The attendance date is demanded only when the provider is this company's own provider
        ' for the service type and the entry is not a reduction.
        If i介護保険_スケジュール情報.dbFK_サービス事業所 <> "" AndAlso mCashManager.認証適用後のサービス種類別自社FK_事業所List(i介護保険_スケジュール情報._intサービス種類) = i介護保険_スケジュール情報.dbFK_サービス事業所 Then
            If thisF.CheckBox2.Checked Then
            Else
                If thisF.chk看護介護職員連携加算.Checked Then
                    If mAdo.isNullDate(thisF.date出席日._My日付) Then
                        is介護連携強化加算の会議出席日が未入力 = True
                    End If
                End If
            End If
        End If

        Dim msg As String = ""

        ' Checks the combination of mid-month public-expense changes with a monthly service; when
        ' it fails, its message replaces recomputation.
        Dim canOK保険 As Boolean = f_Check公費月途中と月額サービス(請求_利用者情報(), クライアントForm.radio給付単位_日割り.Checked, Me.mData.スケジュールデータ.intサービス種類, en.enumToString(en.訪問看護_定期巡回用サービス種別.訪問, True), False)
        If canOK保険 Then
        Else
            msg = f_Show公費が月途中と月額サービス_メッセージ(請求_利用者情報())
        End If

        ' On a public-expense conflict the message is shown, the units label is cleared and no
        ' recomputation runs.
        If msg <> "" Then
            With クライアントForm
                .lblMsg.Text = msg
                .lbl単位数.Text = ""

                .picタイトル.Refresh()
            End With
        Else
            ' The satellite is stored before recomputation so the unit calculation sees the
            ' current choice.
            mData.スケジュールデータ.FK_サテライト = selectedValueCmbサテライト情報(クライアントForm.cmbサテライト情報)
            Call Me.クライアントForm_スケジュール再作成と単位数計算()

            ' Each call overwrites lblMsg, so the last true condition is the one shown. For
            ' example, with both the qualifier and the death date missing, the user sees the
            ' death-date message.
            If is資格者区分選択なし Then Call Me.s_setエラーステータス("資格者区分を選択してください。")
            If is特別管理加算の区分_選択なし Then Call Me.s_setエラーステータス("特別管理加算のⅠかⅡを選択してください。")
            If はターミナル加算算定済み日付未入力 Then Call Me.s_setエラーステータス("死亡日を設定してください。")
            If 算定不可能だが指定した_2回目 Then Call Me.s_setエラーステータス("退院時共同指導加算(２回目)の指導実施年月日を指定してください。")
            If 算定不可能だが指定した_1回目 Then Call Me.s_setエラーステータス("退院時共同指導加算(１回目)の指導実施年月日を指定してください。")
            If shown定期巡回特別指示減算 Then Call Me.s_setエラーステータス("「" & thisF.CheckBox2.Text & "」をスケジュールする前に通常のスケジュールを作成してください。")
            If is介護連携強化加算の会議出席日が未入力 Then Call Me.s_setエラーステータス("介護連携強化加算の会議等出席日を指定してください。")
        End If

        Call s_setコントロール有効_無効()

        ' The start time is required only for non-reduction entries that have no pending message;
        ' reduction entries have their times cleared in s_setコントロール有効_無効.
        If thisF.CheckBox2.Checked = False AndAlso (thisF.lblMsg.Text = "") Then
            If 画面_text開始時間.Text = "" Then
                s_setエラーステータス("開始時間を指定してください。")
            End If
        End If

        thisF = Nothing
        mIsScreen2Dataの処理中 = False

        Return True
    End Function

    ''' <summary>
    ''' Shows the message, clears the units label and the title's service code and name, repaints
    ''' the title, and disables OK.
    ''' </summary>
    Private Sub s_setエラーステータス(ByVal iMsg As String)
        Dim thisF As f吹き出し_13_訪問看護_定期巡回 = Me.クライアントForm

        With thisF
            .lblMsg.Text = iMsg
            .lbl単位数.Text = ""
            Me.タイトル_サービスコードと名称 = ""

            .picタイトル.Refresh()

            .btnOK.Enabled = False
        End With

        thisF = Nothing
    End Sub
#End Region


    ''' <summary>
    ''' Records the provider and rebuilds the satellite list, then loads the provider's registered
    ''' settings for the billing month. When the re-entry flag is already up, as during 初期表示処理, it
    ''' stops after that. Otherwise it reconciles the emergency and special-management claims,
    ''' clears add-ons the provider's settings do not allow, loads the defaults from existing
    ''' schedules and finally takes the reduction snapshot.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim i訪問看護月間スケジュールデータ As c月間スケジュール13_訪問看護_定期巡回 = DirectCast(Me.mData.スケジュールデータ, c月間スケジュール13_訪問看護_定期巡回)

        Dim i介護保険_スケジュールデータ As c介護保険_13訪問看護_定期巡回 = i訪問看護月間スケジュールデータ.介護保険情報_13訪問看護_定期巡回
        ' The billing month as a year-month integer chooses which of the provider's dated settings
        ' apply.
        Dim iMinto目標年月 As Integer = d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初)

        m選択済み_FK_事業所 = jjV2.PK_サービス事業者

        i訪問看護月間スケジュールデータ.FK_事業所 = jjV2.PK_サービス事業者

        ' The handler is detached while the items are rebuilt, so refilling the combo does not
        ' fire a recompute.
        RemoveHandler クライアントForm.cmbサテライト情報.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        cデータ_サテライト情報.makeItemsサテライト情報(クライアントForm.cmbサテライト情報, m選択済み_FK_事業所, Left(mData.スケジュールデータ.サービス種類, 2))
        AddHandler クライアントForm.cmbサテライト情報.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed

        m施設区分 = jjV2.f_Get事象優先_事業所体制_施設区分(i訪問看護月間スケジュールデータ.intサービス種類, iMinto目標年月, Nothing)
        m緊急時訪問看護加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_訪問看護_緊急時加算(i訪問看護月間スケジュールデータ.intサービス種類, iMinto目標年月)
        m特別管理体制_デフォルト値 = jjV2.f_Get事象優先_事業所体制_訪問看護_特別管理加算(i訪問看護月間スケジュールデータ.intサービス種類, iMinto目標年月)
        m看護体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_訪問看護_看護体制強化加算(i訪問看護月間スケジュールデータ.intサービス種類, iMinto目標年月)

        i介護保険_スケジュールデータ.dbFK_サービス事業所 = jjV2.PK_サービス事業者
        m特別管理加算区分_設定済み値 = i介護保険_スケジュールデータ._p13看護系_特別管理加算_区分

        ' From this point the method only runs when no screen-to-data pass is active; the flag
        ' stays raised until the emergency rules are done.
        If mIsScreen2Dataの処理中 = True Then
            Exit Sub
        Else
            mIsScreen2Dataの処理中 = True
        End If

        ' If the user has other schedules outside this time slot, a checked emergency box is kept
        ' only when this provider already holds the claim; with no such schedules, this provider
        ' simply takes the claim.
        If クライアントForm.chk緊急時訪問加算.Checked = True Then
            If c吹き出し_月間_13_訪問看護.f_Is同一時間帯以外のスケジュールあり(データ_週間or月間, mData.スケジュールデータ,
                                請求_利用者情報().DB週間プラン_リスト, 請求_利用者情報()._p予定または実績_月間DBデータ_リスト, 画面_dateカレンダー._My選択日リスト) Then
                If jjV2.PK_サービス事業者 <> i介護保険_スケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
                    クライアントForm.chk緊急時訪問加算.Checked = False
                End If
            Else
                i介護保険_スケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = jjV2.PK_サービス事業者
            End If
        Else
            ' An unchecked box is re-checked when the month-level record already names this
            ' provider.
            If jjV2.PK_サービス事業者 = i介護保険_スケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
                クライアントForm.chk緊急時訪問加算.Checked = True
            End If
        End If

        If クライアントForm.chk特別管理加算.Checked = True Then
            If c吹き出し_月間_13_訪問看護.f_Is同一時間帯以外のスケジュールあり(データ_週間or月間, mData.スケジュールデータ,
                    請求_利用者情報().DB週間プラン_リスト, 請求_利用者情報()._p予定または実績_月間DBデータ_リスト, 画面_dateカレンダー._My選択日リスト) Then
                If jjV2.PK_サービス事業者 <> i介護保険_スケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
                    クライアントForm.chk特別管理加算.Checked = False
                    クライアントForm.rdo特別管理加算Ⅰ.Checked = False
                    クライアントForm.rdo特別管理加算Ⅱ.Checked = False
                End If
            Else
                i介護保険_スケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 = jjV2.PK_サービス事業者
            End If
        Else
            If jjV2.PK_サービス事業者 = i介護保険_スケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
                ' Special management is re-checked only when the stored category is 2 or above,
                ' the values the radios map to Ⅰ and Ⅱ.
                If 2 <= ToInt(i介護保険_スケジュールデータ._p13看護系_特別管理加算_区分, False) Then
                    クライアントForm.chk特別管理加算.Checked = True
                End If
            End If
        End If

        ' A provider whose terminal-care setting is below 2 gets the box and the death date
        ' cleared.
        If 2 > ToInt(jjV2.f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(i訪問看護月間スケジュールデータ.intサービス種類, iMinto目標年月), False) Then
            クライアントForm.chkターミナルケア.Checked = False
            クライアントForm.date死亡日._My日付 = Nothing
        End If


        '*** クリックされた事業所の体制が媚に合わない場合はチェックBOXをClear
        If 2 <> ToInt(m緊急時訪問看護加算_デフォルト値, False) Then
            クライアントForm.chk緊急時訪問加算.Checked = False
        End If

        ' After the registered-setting filter, a still-checked box claims emergency for this
        ' provider when unclaimed or already its own; an unchecked box releases the claim only if
        ' this provider held it.
        If クライアントForm.chk緊急時訪問加算.Checked AndAlso
            ("" = i介護保険_スケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 OrElse
            jjV2.PK_サービス事業者 = i介護保険_スケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所) Then
            i介護保険_スケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = jjV2.PK_サービス事業者
        Else
            If jjV2.PK_サービス事業者 <> i介護保険_スケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
            Else
                i介護保険_スケジュールデータ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = ""
            End If
        End If

        ' From here on, checkbox changes fire クライアントForm_Value_Changed with the guard down, so
        ' they recompute the screen.
        mIsScreen2Dataの処理中 = False

        If 2 > ToInt(m特別管理体制_デフォルト値, False) Then
            クライアントForm.chk特別管理加算.Checked = False
        End If

        ' Same reconciliation for special management, except that releasing the claim also empties
        ' the stored category.
        If クライアントForm.chk特別管理加算.Checked AndAlso
            ("" = i介護保険_スケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 OrElse
            jjV2.PK_サービス事業者 = i介護保険_スケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所) Then
            i介護保険_スケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 = jjV2.PK_サービス事業者
        Else
            If jjV2.PK_サービス事業者 <> i介護保険_スケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
            Else
                i介護保険_スケジュールデータ._p13看護系_特別管理加算_月単位情報_FK_事業所 = ""
                i介護保険_スケジュールデータ._p13看護系_特別管理加算_区分 = ""
            End If
        End If

        クライアントForm.chk看護体制強化加算.Checked = False

        ' These calls run in order: the nursing add-ons from existing month rows, the month-level
        ' defaults, the discharge rounds, the first-visit flag, and then the enabled states that
        ' depend on all of them.
        Me.s_set看護系加算のデフォルト設定()

        Me.s_set月単位のXX加算_デフォルト値()

        Me.s_set退院時共同指導加算_デフォルト値()


        Me.s_set初回加算のデフォルト設定()
        Me.s_setコントロール有効_無効()

        mData.介護保険情報_スケジュールデータ.dbFK_サービス事業所 = jjV2.PK_サービス事業者
        ' The snapshot is retaken after every default is applied, so checking the reduction later
        ' restores this provider's state.
        Me.s_save減算行クリックのための吹き出し加算情報(mData.介護保険情報_スケジュールデータ)

    End Sub

#Region "Event"
    ''' <summary>
    ''' Each switch of billing unit fires twice; only the newly checked button proceeds, and never
    ''' while a pass is active.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(sender As Object, e As System.EventArgs)
        Dim rdo As RadioButton = CType(sender, RadioButton)
        If rdo.Checked Then
        Else
            Exit Sub
        End If

        If mIsScreen2Dataの処理中 Then Exit Sub


        Call InvokeScreen2Data()
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Handles almost every control change. During an active pass it only refreshes enabled states.
    ''' Otherwise it enforces the mutual-exclusion and one-provider-per-month rules for the touched
    ''' checkbox, records which control changed in the mCtl_ fields, runs InvokeScreen2Data, and
    ''' then refreshes the calendar or the provider list as needed.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As System.Object, ByVal e As EventArgs)
        If mIsScreen2Dataの処理中 Then
            Call Me.s_setコントロール有効_無効()
            Exit Sub
        End If

        '★＝＝　このEventだけ特別処理　始＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
        mCtl_chk緊急時加算 = Nothing
        ' Cleared first so a control recorded by an earlier event cannot steer this pass.
        mCtl_chk特別管理加算 = Nothing
        mCtl_chk退院時共同 = Nothing
        mCtl_chkターミナル = Nothing

        Dim i訪問看護月間スケジュールデータ As c月間スケジュール13_訪問看護_定期巡回 = DirectCast(Me.mData.スケジュールデータ, c月間スケジュール13_訪問看護_定期巡回)
        Dim i介護保険_スケジュール情報 As c介護保険_13訪問看護_定期巡回 = i訪問看護月間スケジュールデータ.介護保険情報_13訪問看護_定期巡回

        Dim thisF As f吹き出し_13_訪問看護_定期巡回 = クライアントForm

        ' With the reduction checked, the saved snapshot of add-ons is restored and recomputed,
        ' and the per-control rules below are skipped.
        If thisF.CheckBox2.Checked Then
            Call s_show減算行クリック後の加算情報(i介護保険_スケジュール情報)
            Call Me.s_setコントロール有効_無効()

            Call Me.InvokeScreen2Data()
            Exit Sub
        End If
        If TypeOf (sender) Is CheckBox Then
            Dim chk As CheckBox = CType(sender, CheckBox)

            With i訪問看護月間スケジュールデータ
                ' A second provider cannot claim emergency visits in the same month: the user is
                ' shown the holder's name, the box is unchecked, and the handler stops. The
                ' unchecking fires a nested event that runs its own pass.
                If chk.Equals(thisF.chk緊急時訪問加算) Then
                    If thisF.chk緊急時訪問加算.Checked Then
                        If "" <> i介護保険_スケジュール情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
                            If i介護保険_スケジュール情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 <> .FK_事業所 Then
                                Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(i介護保険_スケジュール情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所)

                                MsgBox("緊急時訪問加算は、同一月内で１ヵ所しか指定できません。" & vbCr & "(指定済み事業所【" & jjV2.GetKobetuMeisyo(i介護保険_スケジュール情報._intサービス種類) & "】)")
                                chk.Checked = False

                                Exit Sub 'isEnd
                            End If
                        End If
                    End If
                    If chk.Equals(thisF.chk緊急時訪問加算) AndAlso thisF.chk緊急時訪問加算.Checked Then
                        ' Checking emergency against a provider setting that does not start with
                        ' "2" only warns; no warning is shown while no provider is chosen.
                        If ("2" <> Mid(m緊急時訪問看護加算_デフォルト値, 1, 1)) Then
                            If "" <> mData.スケジュールデータ.FK_事業所 Then
                                'DefaultでチェックがOnのshowの初期表示時に通ってこれは通過される
                                Call ShowMsg("事業所情報の「緊急時訪問看護加算(" & m緊急時訪問看護加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)

                            End If
                        End If
                    End If
                    If chk.Equals(thisF.chk緊急時訪問加算) Then
                        mCtl_chk緊急時加算 = chk
                    End If
                End If
            End With


            With i訪問看護月間スケジュールデータ
                ' Refuses special management when another provider holds it this month. Unchecking
                ' it clears and disables both category radios.
                If chk.Equals(thisF.chk特別管理加算) Then
                    If thisF.chk特別管理加算.Checked Then
                        If "" = i介護保険_スケジュール情報._p13看護系_特別管理加算_月単位情報_FK_事業所 OrElse
                                 i介護保険_スケジュール情報._p13看護系_特別管理加算_月単位情報_FK_事業所 = i介護保険_スケジュール情報.dbFK_サービス事業所 Then
                        Else
                            Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(i介護保険_スケジュール情報._p13看護系_特別管理加算_月単位情報_FK_事業所)
                            MsgBox("特別管理加算は、同一月内で１ヵ所しか指定できません。" & vbCr & "(指定済み事業所【" & jjV2.GetKobetuMeisyo(i介護保険_スケジュール情報._intサービス種類) & "】)")
                            thisF.chk特別管理加算.Checked = False

                            Exit Sub 'isEnd
                        End If
                    Else
                        thisF.rdo特別管理加算Ⅰ.Checked = False
                        thisF.rdo特別管理加算Ⅰ.Enabled = False
                        thisF.rdo特別管理加算Ⅱ.Checked = False
                        thisF.rdo特別管理加算Ⅱ.Enabled = False
                    End If

                    If chk.Equals(thisF.chk特別管理加算) AndAlso thisF.chk特別管理加算.Checked Then
                        ' Both branches enable the radios and restore the category saved at
                        ' provider selection: 2 selects Ⅰ and 3 selects Ⅱ. A provider setting of 1
                        ' adds only a warning.
                        If (1 = ToInt(m特別管理体制_デフォルト値, False)) Then
                            If "" <> mData.スケジュールデータ.FK_事業所 Then
                                'DefaultでチェックがOnのshowの初期表示時に通ってこれは通過される
                                Call ShowMsg("事業所情報の「特別管理体制(" & m特別管理体制_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                            End If
                            thisF.rdo特別管理加算Ⅰ.Enabled = True
                            thisF.rdo特別管理加算Ⅱ.Enabled = True

                            If "" <> i介護保険_スケジュール情報._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
                                If i介護保険_スケジュール情報._p13看護系_特別管理加算_月単位情報_FK_事業所 = i介護保険_スケジュール情報.dbFK_サービス事業所 Then
                                    If 2 = ToInt(m特別管理加算区分_設定済み値, False) Then
                                        thisF.rdo特別管理加算Ⅰ.Checked = True
                                    ElseIf 3 = ToInt(m特別管理加算区分_設定済み値, False) Then
                                        thisF.rdo特別管理加算Ⅱ.Checked = True
                                    End If
                                End If
                            End If
                        Else
                            thisF.rdo特別管理加算Ⅰ.Enabled = True
                            thisF.rdo特別管理加算Ⅱ.Enabled = True

                            If "" <> i介護保険_スケジュール情報._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
                                If i介護保険_スケジュール情報._p13看護系_特別管理加算_月単位情報_FK_事業所 = i介護保険_スケジュール情報.dbFK_サービス事業所 Then
                                    If 2 = ToInt(m特別管理加算区分_設定済み値, False) Then
                                        thisF.rdo特別管理加算Ⅰ.Checked = True
                                    ElseIf 3 = ToInt(m特別管理加算区分_設定済み値, False) Then
                                        thisF.rdo特別管理加算Ⅱ.Checked = True
                                    End If
                                End If
                            End If
                        End If
                    End If

                    mCtl_chk特別管理加算 = chk
                End If
            End With

            With i訪問看護月間スケジュールデータ
                ' First-visit and discharge cannot both be claimed in one month, so checking
                ' discharge while first-visit is on is undone.
                If (chk.Equals(thisF.chk退院時共同指導加算)) Then
                    If thisF.chk退院時共同指導加算.Checked Then
                        If thisF.chk初回加算.Checked Then
                            MsgBox("初回加算と、退院時共同指導加算は、同一月内に両方は算定できません。")

                            chk.Checked = False

                            Exit Sub 'isEnd
                        End If
                    End If

                    If chk.Equals(thisF.chk退院時共同指導加算) Then
                        mCtl_chk退院時共同 = chk
                    End If
                End If
            End With


            '------
            With i訪問看護月間スケジュールデータ
                Dim m月単位情報FK_事業所1 As String
                Dim m月単位情報FK_事業所2 As String
                ' Checking first-visit while discharge is on is refused when no provider is chosen
                ' or when this provider holds either discharge round; otherwise discharge is
                ' unchecked instead.
                If (chk.Equals(thisF.chk初回加算)) Then
                    If thisF.chk初回加算.Checked Then
                        If thisF.chk退院時共同指導加算.Checked Then
                            m月単位情報FK_事業所1 = i介護保険_スケジュール情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1
                            m月単位情報FK_事業所2 = i介護保険_スケジュール情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2
                            If "" = .FK_事業所 OrElse .FK_事業所 = m月単位情報FK_事業所1 OrElse .FK_事業所 = m月単位情報FK_事業所2 Then
                                MsgBox("初回加算と、退院時共同指導加算は、同一月内に両方は算定できません。")

                                thisF.chk初回加算.Checked = False

                                Exit Sub 'isEnd
                            Else
                                thisF.chk退院時共同指導加算.Checked = False
                            End If
                        End If
                    End If
                End If
            End With


            With i訪問看護月間スケジュールデータ
                ' Terminal care may be held by a single provider: if a different provider is
                ' recorded, the user sees its name and the box is unchecked.
                If (chk.Equals(thisF.chkターミナルケア) AndAlso thisF.chkターミナルケア.Checked) Then
                    '家族が自由に選ぶ権利がある
                    '介護は選択の余地はない

                    If "" <> i介護保険_スケジュール情報._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 Then
                        If i介護保険_スケジュール情報._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 <> i介護保険_スケジュール情報.dbFK_サービス事業所 Then

                            Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(i介護保険_スケジュール情報._p13看護系_ターミナルケア加算_月単位情報_FK_事業所)

                            MsgBox("ターミナルケア加算は、１ヵ所しか指定できません。" & vbCr & "(指定済み事業所【" & jjV2.GetKobetuMeisyo(i介護保険_スケジュール情報._intサービス種類) & "】)")

                            chk.Checked = False

                            Exit Sub 'isEnd
                        End If
                    End If
                End If

                If chk.Equals(thisF.chkターミナルケア) Then
                    mCtl_chkターミナル = chk
                End If
            End With


            With i訪問看護月間スケジュールデータ
                ' Checking the nursing-system add-on against a provider setting not starting with
                ' "2" only warns.
                If sender.Equals(thisF.chk看護体制強化加算) Then
                    If thisF.chk看護体制強化加算.Checked AndAlso ("2" <> Mid(m看護体制強化加算_デフォルト値, 1, 1)) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            'DefaultでチェックがOnのshowの初期表示時に通ってこれは通過される
                            Call ShowMsg("事業所情報の「" & thisF.chk看護体制強化加算.Text & "(" & m看護体制強化加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)

                        End If
                    End If
                End If
            End With
        End If


        If TypeOf (sender) Is RadioButton Then
            Dim radio As RadioButton = CType(sender, RadioButton)
            ' The category radios count as special-management changes; the field is typed Control
            ' so a RadioButton fits.
            If radio.Equals(thisF.rdo特別管理加算Ⅰ) OrElse radio.Equals(thisF.rdo特別管理加算Ⅱ) Then
                mCtl_chk特別管理加算 = CType(sender, RadioButton)
            End If
        End If

        '★＝＝　ここまで　特別処理　終＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
        If TypeOf (sender) Is RadioButton AndAlso Not CType(sender, RadioButton).Checked Then
        Else
            ' An unchecked radio is skipped because its partner's checked event performs the pass.
            Me.InvokeScreen2Data()
        End If

        '★＝＝　このEventだけ特別処理　始＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
        mCtl_chk緊急時加算 = Nothing
        ' The recorded controls are cleared again so later passes, such as those from calendar
        ' clicks, skip the per-control bookkeeping.
        mCtl_chk特別管理加算 = Nothing
        mCtl_chk退院時共同 = Nothing
        mCtl_chkターミナル = Nothing

        ' Only billing-unit and daily-rate changes refresh the calendar's disabled days; every
        ' other change lowers the calendar flag.
        If sender.Equals(thisF.radio給付単位_１ヶ月) _
        OrElse sender.Equals(thisF.radio給付単位_日割り) _
        OrElse sender.Equals(thisF.cmb日割_開始日) _
        OrElse sender.Equals(thisF.cmb日割_終了日) Then

            mIsカレンダーClick = True
            Me.s_renewカレンダー選択日()
        Else
            mIsカレンダーClick = False
        End If

        ' Date fields do not affect the provider list, so typing a date skips the refresh.
        If sender.Equals(thisF.date退院時共同指導加算1回目_指導日) OrElse sender.Equals(thisF.date死亡日) OrElse
            sender.Equals(thisF.date退院時共同指導加算2回目_指導日) OrElse sender.Equals(thisF.date出席日) Then

        Else
            m事業所リスト.RefreshJigyosyoList()
        End If

        Call Me.s_setコントロール有効_無効()
    End Sub

    ''' <summary>
    ''' The satellite combo's handler is not attached here; provider selection attaches it after
    ''' filling the items.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.radio給付単位_１ヶ月.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio給付単位_日割り.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed

        AddHandler クライアントForm.time開始時間.TextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.time終了時間.TextChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.CheckBox2.CheckedChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.chk初回加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.chk看護介護職員連携加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.date出席日._MyTextChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.cmb資格者区分.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk緊急時訪問加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk特別管理加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rdo特別管理加算Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rdo特別管理加算Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chkターミナルケア.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.date死亡日._MyTextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk退院時共同指導加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk退院時共同指導加算_1回目.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk退院時共同指導加算_2回目.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.date退院時共同指導加算1回目_指導日._MyTextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.date退院時共同指導加算2回目_指導日._MyTextChanged, AddressOf クライアントForm_Value_Changed

        ' Moving the mouse over the discharge box focuses it, which is the box that carries the
        ' tooltip of discharge rounds.
        AddHandler クライアントForm.chk退院時共同指導加算.MouseMove, AddressOf chk退院時共同指導加算_MouseMove

        AddHandler クライアントForm.chk看護体制強化加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
    End Sub

    ''' <summary>
    ''' The base class handles the time fields first, then a pass runs unless one is already active.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, ByVal e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)

        If mIsScreen2Dataの処理中 Then Exit Sub
        Call Me.InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' Copies the calendar selection into the stored day list and builds a disabled-day list. Daily
    ''' billing keeps the selection for days outside the range and marks days inside it disabled
    ''' unless that day's care level contains 要支援. One-month billing disables every day of the
    ''' month. The calendar is reassigned only when a day differs.
    ''' </summary>
    Private Sub s_renewカレンダー選択日()
        If Me.mIsカレンダーClick = False Then
            Exit Sub
        End If

        ' The copy uses the calendar list's length, so that list must not exceed the 32-element
        ' stored array.
        Array.Copy(クライアントForm.dateカレンダー._My選択日リスト, m提供票日付リスト, クライアントForm.dateカレンダー._My選択日リスト.Length)

        Dim i訪問看護月間スケジュールデータ As c月間スケジュール13_訪問看護_定期巡回 = DirectCast(Me.mData.スケジュールデータ, c月間スケジュール13_訪問看護_定期巡回)

        Dim 無効日付リスト() As Boolean '非表示日付 ture = 無効状態
        ReDim 無効日付リスト(31)
        Dim i請求_月単位情報 As c請求_月単位情報 = 請求_利用者情報()._p予定または実績_月単位情報DBデータ

        If i訪問看護月間スケジュールデータ.Is日割タイプ Then
            Dim iStart As Integer
            Dim iEnd As Integer

            ' The range starts at the schedule's daily start day and ends at the month's last day,
            ' and both daily combos override it when at least their first real item is chosen.
            iStart = i訪問看護月間スケジュールデータ.日割_サービス開始日付 'NGつかいかも
            iEnd = d日付関係.日付D_Int(請求_利用者情報().請求年月_月末)

            If 画面_cmb日割_開始日.Enabled AndAlso 1 <= 画面_cmb日割_開始日.SelectedIndex AndAlso 1 <= 画面_cmb日割_終了日.SelectedIndex Then
                iStart = ToInt(DirectCast(画面_cmb日割_開始日.SelectedItem, String), False)
                iEnd = ToInt(DirectCast(画面_cmb日割_終了日.SelectedItem, String), False)
            End If

            For intD As Integer = 1 To d日付関係.日付D_Int(請求_利用者情報().請求年月_月末)
                '初回の「どこで」、「どのサービスを」位置でケアをし始めたか不明なので、、、  要支援は来月予備とする
                If (intD < iStart) OrElse (iEnd < intD) Then
                ElseIf 請求_利用者情報().保険証情報 Is Nothing OrElse 0 >= InStr(請求_利用者情報().保険証情報.要介護リスト(intD), "要支援") Then
                    無効日付リスト(intD) = True
                    Continue For
                End If

                無効日付リスト(intD) = クライアントForm.dateカレンダー._My選択日リスト(intD)
            Next
        Else
            For intD As Integer = 1 To d日付関係.日付D_Int(請求_利用者情報().請求年月_月末)
                無効日付リスト(intD) = True
            Next
        End If

        ' Reassigns once when the calendar's disabled list is missing or differs at any day, or
        ' when the selection differs; if every day matches on both lists, nothing is assigned.
        For i As Integer = 1 To 31
            If クライアントForm.dateカレンダー._My無効日付リスト Is Nothing OrElse クライアントForm.dateカレンダー._My無効日付リスト(i) <> 無効日付リスト(i) Then
            ElseIf クライアントForm.dateカレンダー._My選択日リスト IsNot Nothing AndAlso
                クライアントForm.dateカレンダー._My選択日リスト(i) = m提供票日付リスト(i) Then
                Continue For
            End If

            クライアントForm.dateカレンダー._My無効日付リスト = 無効日付リスト
            クライアントForm.dateカレンダー._Myデフォルト年月 = 請求_利用者情報().請求年月_月初
            クライアントForm.dateカレンダー._My選択日リスト = m提供票日付リスト
            Exit For
        Next

    End Sub

    ''' <summary>
    ''' The clicked days are copied before the base handler, and the pass runs with the calendar
    ''' flag raised so any refresh it triggers sees the new selection.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, ByVal dayList() As Boolean)
        mIsカレンダーClick = True

        Array.Copy(dayList, m提供票日付リスト, dayList.Length)

        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If Not mIsScreen2Dataの処理中 Then Me.InvokeScreen2Data()

        mIsカレンダーClick = False
    End Sub

    ''' <summary>
    ''' Finds the first monthly row and the first weekly row for this service type and the selected
    ''' provider. Weekly mode prefers the weekly row and falls back to the monthly row; monthly mode
    ''' uses only the monthly row. The linkage and nursing-system add-ons and the first-visit flag
    ''' are then copied from that row.
    ''' </summary>
    Private Sub s_set月単位のXX加算_デフォルト値()
        Dim i月単位情報データ As c請求_月単位情報 = 請求_利用者情報()._p予定または実績_月単位情報DBデータ
        Dim i月間スケジュールList As List(Of c月間DB_データ) = 請求_利用者情報()._p予定または実績_月間DBデータ_リスト

        Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(m選択済み_FK_事業所)

        Dim i訪問看護月間スケジュールデータ As c月間スケジュール13_訪問看護_定期巡回 = DirectCast(mData.スケジュールデータ, c月間スケジュール13_訪問看護_定期巡回)

        Dim i月間スケジュール As c月間DB_データ = Nothing

        For Each 月間1行 As c月間DB_データ In i月間スケジュールList
            If mData.スケジュールデータ.intサービス種類 <> 月間1行.Intサービス種類 Then Continue For
            If m選択済み_FK_事業所 <> 月間1行.FK_サービス事業所 Then Continue For

            i月間スケジュール = 月間1行
            Exit For
        Next

        Dim i週間スケジュール As c週間DB_データ = Nothing
        For Each 週間1行 As c週間DB_データ In 請求_利用者情報().DB週間プラン_リスト
            If 週間1行.Intサービス種類 <> mData.スケジュールデータ.intサービス種類 Then Continue For
            If m選択済み_FK_事業所 <> 週間1行.FK_サービス事業所 Then Continue For

            i週間スケジュール = 週間1行
            Exit For
        Next

        Dim thisF As f吹き出し_13_訪問看護_定期巡回 = クライアントForm
        If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            If Not i週間スケジュール Is Nothing Then
                mData.s_Set月単位加算のデフォルト値_週間スケジュールリストから(i訪問看護月間スケジュールデータ.FK_事業所,
                                                                c吹き出し_データ_共通.en加算_定義名.種類13_介護職員連携強化加算, thisF.chk看護介護職員連携加算, thisF.date出席日, Nothing, Nothing, Integer.MinValue)
                mData.s_Set月単位加算のデフォルト値_週間スケジュールリストから(i訪問看護月間スケジュールデータ.FK_事業所,
                                                               c吹き出し_データ_共通.en加算_定義名.種類13_看護体制強化加算, thisF.chk看護体制強化加算, Nothing, Nothing, Nothing, Integer.MinValue)

                Me.s_set既存スケジュールから_デフォルトセットする加算(i週間スケジュール)

            ElseIf Not i月間スケジュール Is Nothing Then
                mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(i訪問看護月間スケジュールデータ.FK_事業所,
                                                                c吹き出し_データ_共通.en加算_定義名.種類13_介護職員連携強化加算, thisF.chk看護介護職員連携加算, thisF.date出席日, Nothing, Nothing, Integer.MinValue)
                mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(i訪問看護月間スケジュールデータ.FK_事業所,
                                                                c吹き出し_データ_共通.en加算_定義名.種類13_看護体制強化加算, thisF.chk看護体制強化加算, Nothing, Nothing, Nothing, Integer.MinValue)

                Me.s_set既存スケジュールから_デフォルトセットする加算(i月間スケジュール)

            End If
        Else
            If Not i月間スケジュール Is Nothing Then

                mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(i訪問看護月間スケジュールデータ.FK_事業所,
                                                                    c吹き出し_データ_共通.en加算_定義名.種類13_介護職員連携強化加算, thisF.chk看護介護職員連携加算, thisF.date出席日, Nothing, Nothing, Integer.MinValue)
                mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(i訪問看護月間スケジュールデータ.FK_事業所,
                                                                c吹き出し_データ_共通.en加算_定義名.種類13_看護体制強化加算, thisF.chk看護体制強化加算, Nothing, Nothing, Nothing, Integer.MinValue)

                Me.s_set既存スケジュールから_デフォルトセットする加算(i月間スケジュール)

            End If
        End If

        thisF = Nothing
    End Sub

    ''' <summary>
    ''' The first-visit box is set with the flag raised and messages suppressed, and the previous
    ''' flag value is restored, so a call nested inside a pass does not end that pass.
    ''' </summary>
    Private Sub s_set既存スケジュールから_デフォルトセットする加算(ByVal i月間スケジュール As c月間DB_データ)
        Dim bef_050916 As Boolean = mIsScreen2Dataの処理中
        mIsScreen2Dataの処理中 = True
        Call Me.s_set共通コントロール_メッセージ抑止フラグ(True)

        With i月間スケジュール
            Call cVal.ToCheckBox_あり(クライアントForm.chk初回加算, .対象_13_初回加算)
        End With

        Call Me.s_set共通コントロール_メッセージ抑止フラグ(False)
        mIsScreen2Dataの処理中 = bef_050916
    End Sub
    ''' <summary>
    ''' Weekly-row twin of the monthly overload, with the same flag and message handling.
    ''' </summary>
    Private Sub s_set既存スケジュールから_デフォルトセットする加算(ByVal i週間スケジュール As c週間DB_データ)
        Dim bef_050916 As Boolean = mIsScreen2Dataの処理中
        mIsScreen2Dataの処理中 = True
        Call Me.s_set共通コントロール_メッセージ抑止フラグ(True)

        With i週間スケジュール
            Call cVal.ToCheckBox_あり(クライアントForm.chk初回加算, .対象_13_初回加算)
        End With

        Call Me.s_set共通コントロール_メッセージ抑止フラグ(False)
        mIsScreen2Dataの処理中 = bef_050916
    End Sub

    ''' <summary>
    ''' Weekly mode disables the discharge controls. Monthly mode checks each round whose
    ''' month-level service type is positive and whose provider is set, and fills in its guidance
    ''' date; any checked round checks the main box unless first-visit is on.
    ''' </summary>
    Private Sub s_set退院時共同指導加算_デフォルト値()
        Dim i介護保険_スケジュールデータ As c介護保険_13訪問看護_定期巡回 = mData.介護保険情報_スケジュールデータ

        Dim thisF As f吹き出し_13_訪問看護_定期巡回 = クライアントForm

        If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            thisF.chk退院時共同指導加算.Enabled = False
            thisF.zBase退院時共同指導加算_回数など.Enabled = False
        Else
            Dim befIsScreen2Data As Boolean = mIsScreen2Dataの処理中
            mIsScreen2Dataの処理中 = True

            If 0 < i介護保険_スケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_サービス種類1 _
            AndAlso "" <> i介護保険_スケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 Then
                thisF.chk退院時共同指導加算_1回目.Checked = True

                thisF.date退院時共同指導加算1回目_指導日._My日付 = i介護保険_スケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_指導日1
            End If

            If 0 < i介護保険_スケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_サービス種類2 _
           AndAlso "" <> i介護保険_スケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2 Then
                thisF.chk退院時共同指導加算_2回目.Checked = True

                thisF.date退院時共同指導加算2回目_指導日._My日付 = i介護保険_スケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_指導日2
            End If

            '一回目か二回目ですでにつけていれば、制約
            If thisF.chk退院時共同指導加算_1回目.Checked OrElse thisF.chk退院時共同指導加算_2回目.Checked Then
                '初回と退院時共同は同時算定不可
                thisF.chk退院時共同指導加算.Checked = If(thisF.chk初回加算.Checked = True, False, True)

            End If

            mIsScreen2Dataの処理中 = befIsScreen2Data
        End If

        Call s_set退院時共同指導加算_ツールチップ()

        thisF = Nothing
    End Sub

    ''' <summary>
    ''' Builds a two-line tooltip, one line per discharge round. A round with no provider reads
    ''' 指定なし; otherwise it shows the own-company or other-company marker, the provider's name and
    ''' the numbered service type name.
    ''' </summary>
    Private Sub s_set退院時共同指導加算_ツールチップ()
        Dim iScheduleData As c月間スケジュール13_訪問看護_定期巡回 = mData.スケジュールデータ
        Dim i介護保険_スケジュールデータ As c介護保険_13訪問看護_定期巡回 = iScheduleData.介護保険情報_13訪問看護_定期巡回

        Dim thisF As f吹き出し_13_訪問看護_定期巡回 = クライアントForm

        Dim sWk As String = ""

        Dim intWkサービス種類 As Integer
        Dim sWkFK_事業所 As String

        intWkサービス種類 = i介護保険_スケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_サービス種類1
        sWkFK_事業所 = i介護保険_スケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1

        sWk &= "《１回目》"
        If "" = sWkFK_事業所 Then
            sWk &= "- 指定なし -"
        Else
            ' A provider counts as this company's own when it equals the own-company provider key
            ' for that service type.
            sWk &= CStr(IIf(mCashManager.認証適用後のサービス種類別自社FK_事業所List(intWkサービス種類) = sWkFK_事業所, "●自社●", "○他社○"))

            sWk &= " " & mCashManager.Get_サービス事業所情報_PK_Key(sWkFK_事業所).GetKobetuMeisyo(intWkサービス種類)
            sWk &= " 【" & c請求_基本.Getサービス種類名称(intWkサービス種類, en.Getサービス種類名称_オプション.番号つき, False) & "】"

        End If

        sWk &= vbCrLf
        intWkサービス種類 = i介護保険_スケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_サービス種類2
        sWkFK_事業所 = i介護保険_スケジュールデータ._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2

        sWk &= "《２回目》"
        If "" = sWkFK_事業所 Then
            sWk &= "- 指定なし -"
        Else
            sWk &= CStr(IIf(mCashManager.認証適用後のサービス種類別自社FK_事業所List(intWkサービス種類) = sWkFK_事業所, "●自社●", "○他社○"))

            sWk &= " " & mCashManager.Get_サービス事業所情報_PK_Key(sWkFK_事業所).GetKobetuMeisyo(intWkサービス種類)
            sWk &= " 【" & c請求_基本.Getサービス種類名称(intWkサービス種類, en.Getサービス種類名称_オプション.番号つき, False) & "】"

        End If

        thisF.ToolTip1.SetToolTip(thisF.chk退院時共同指導加算, sWk)

        thisF = Nothing
    End Sub

    ''' <summary>
    ''' The category radios follow the special-management box, the death date follows terminal care,
    ''' and the attendance date follows the linkage add-on. CheckBox2 is usable only in monthly mode
    ''' with a provider chosen.
    ''' </summary>
    Private Sub s_setコントロール有効_無効()
        Dim i訪問看護月間 As c月間スケジュール13_訪問看護_定期巡回 = DirectCast(mData.スケジュールデータ, c月間スケジュール13_訪問看護_定期巡回)

        Dim thisF As f吹き出し_13_訪問看護_定期巡回 = クライアントForm

        '扱いサービス種別
        thisF.base介護.Enabled = True

        thisF.rdo特別管理加算Ⅰ.Enabled = thisF.chk特別管理加算.Checked
        thisF.rdo特別管理加算Ⅱ.Enabled = thisF.chk特別管理加算.Checked

        thisF.date死亡日.Enabled = thisF.chkターミナルケア.Checked

        thisF.date出席日.Enabled = thisF.chk看護介護職員連携加算.Checked

        '介護

        If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            thisF.CheckBox2.Enabled = False
        Else
            thisF.CheckBox2.Enabled = True
        End If
        '事業所選択されていなければ非表示 - 新規スケジューラマウスダウン -
        If "" = i訪問看護月間.FK_事業所 Then
            thisF.CheckBox2.Enabled = False
        End If


        ' A reduction entry has no add-on panel and no times; the times are cleared with the flag
        ' raised so clearing them does not start another pass.
        If thisF.CheckBox2.Checked Then
            thisF.base介護.Enabled = False
            Dim isOKbefore As Boolean = mIsScreen2Dataの処理中
            mIsScreen2Dataの処理中 = True
            Me.画面_text開始時間.Text = ""
            Me.画面_text終了時間.Text = ""
            mIsScreen2Dataの処理中 = isOKbefore
        End If
        thisF = Nothing

    End Sub
#End Region

    Private Sub chk退院時共同指導加算_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim chk As Control = CType(sender, Control)
        chk.Focus()
    End Sub

#Region "カテゴリ切替関連"
    ''' <summary>
    ''' Providers not linked with periodic rounds are rejected: isCancel is set before the base
    ''' handler runs.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        Dim iClickJigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(m事業所リスト.GetClickingされようとしている事業所Key値)

        If iClickJigyosyo.詳細_訪問看護_施設区分_定期巡回随時訪問介護看護事業所と連携 Then
        Else
            MsgBox("クリックした事業所は「訪問看護(定期巡回)」をスケジュールできません。")
            isCancel = True
        End If

        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
    End Sub

    ''' <summary>
    ''' Captures the current check states, dates and month-level provider keys, so that checking the
    ''' reduction can later restore them.
    ''' </summary>
    Private Sub s_save減算行クリックのための吹き出し加算情報(ByVal i介護保険情報 As c介護保険_00基本)
        Dim clientF As f吹き出し_13_訪問看護_定期巡回 = Me.クライアントForm
        m減算行クリック時のデフォルト値_初回加算 = clientF.chk初回加算.Checked
        m減算行クリック時のデフォルト値_緊急時加算 = clientF.chk緊急時訪問加算.Checked
        m減算行クリック時のデフォルト値_緊急時加算_FK事業所 = i介護保険情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所
        m減算行クリック時のデフォルト値_特別管理加算 = clientF.chk特別管理加算.Checked
        m減算行クリック時のデフォルト値_特別管理加算Ⅰ = clientF.rdo特別管理加算Ⅰ.Checked
        m減算行クリック時のデフォルト値_特別管理加算Ⅱ = clientF.rdo特別管理加算Ⅱ.Checked
        m減算行クリック時のデフォルト値_特別管理加算_FK事業所 = i介護保険情報._p13看護系_特別管理加算_月単位情報_FK_事業所
        m減算行クリック時のデフォルト値_退院時共同指導加算 = clientF.chk退院時共同指導加算.Checked
        m減算行クリック時のデフォルト値_退院時共同指導加算1 = clientF.chk退院時共同指導加算_1回目.Checked
        m減算行クリック時のデフォルト値_退院時共同指導加算_FK事業所1 = i介護保険情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1
        m減算行クリック時のデフォルト値_退院時共同指導加算_指導日1 = clientF.date退院時共同指導加算1回目_指導日._My日付
        m減算行クリック時のデフォルト値_退院時共同指導加算2 = clientF.chk退院時共同指導加算_2回目.Checked
        m減算行クリック時のデフォルト値_退院時共同指導加算_FK事業所2 = i介護保険情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2
        m減算行クリック時のデフォルト値_退院時共同指導加算_指導日2 = clientF.date退院時共同指導加算2回目_指導日._My日付
        m減算行クリック時のデフォルト値_介護連携強化加算 = clientF.chk看護介護職員連携加算.Checked
        m減算行クリック時のデフォルト値_介護連携強化加算_出席日 = clientF.date出席日._My日付
        m減算行クリック時のデフォルト値_ターミナルケア加算 = clientF.chkターミナルケア.Checked
        m減算行クリック時のデフォルト値_ターミナルケア加算_死亡日 = clientF.date死亡日._My日付
        m減算行クリック時のデフォルト値_サービス提供体制加算 = clientF.chkサービス提供体制強化加算.Checked
        m減算行クリック時のデフォルト値_中山間事業所加算 = 画面_中山間地域事業所.Checked
        m減算行クリック時のデフォルト値_中山間利用者加算 = 画面_中山間地域利用者.Checked

        clientF = Nothing
    End Sub

    ''' <summary>
    ''' Restores the snapshot with the flag raised. A provider key is restored only for a checked
    ''' add-on; otherwise it is emptied, and unchecked special management also empties its category.
    ''' </summary>
    Private Sub s_show減算行クリック後の加算情報(ByVal i介護保険情報 As c介護保険_00基本)
        Dim clientF As f吹き出し_13_訪問看護_定期巡回 = Me.クライアントForm
        Dim bef_160717 As Boolean = mIsScreen2Dataの処理中
        mIsScreen2Dataの処理中 = True

        clientF.chk初回加算.Checked = m減算行クリック時のデフォルト値_初回加算

        clientF.chk看護介護職員連携加算.Checked = m減算行クリック時のデフォルト値_介護連携強化加算
        clientF.date出席日._My日付 = m減算行クリック時のデフォルト値_介護連携強化加算_出席日

        clientF.chk緊急時訪問加算.Checked = m減算行クリック時のデフォルト値_緊急時加算

        clientF.chk特別管理加算.Checked = m減算行クリック時のデフォルト値_特別管理加算
        clientF.rdo特別管理加算Ⅰ.Checked = m減算行クリック時のデフォルト値_特別管理加算Ⅰ
        clientF.rdo特別管理加算Ⅱ.Checked = m減算行クリック時のデフォルト値_特別管理加算Ⅱ


        clientF.chkターミナルケア.Checked = m減算行クリック時のデフォルト値_ターミナルケア加算
        clientF.date死亡日._My日付 = m減算行クリック時のデフォルト値_ターミナルケア加算_死亡日

        clientF.chk退院時共同指導加算.Checked = m減算行クリック時のデフォルト値_退院時共同指導加算

        If clientF.chk緊急時訪問加算.Checked Then
            i介護保険情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = m減算行クリック時のデフォルト値_緊急時加算_FK事業所
        Else
            i介護保険情報._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = ""
        End If

        If clientF.chk特別管理加算.Checked Then
            i介護保険情報._p13看護系_特別管理加算_月単位情報_FK_事業所 = m減算行クリック時のデフォルト値_特別管理加算_FK事業所
        Else
            i介護保険情報._p13看護系_特別管理加算_月単位情報_FK_事業所 = ""
            i介護保険情報._p13看護系_特別管理加算_区分 = ""
        End If

        ' The discharge rounds' checks and dates are restored only when the main discharge box
        ' comes back checked.
        If clientF.chk退院時共同指導加算.Checked Then
            i介護保険情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 = m減算行クリック時のデフォルト値_退院時共同指導加算_FK事業所1
            clientF.chk退院時共同指導加算_1回目.Checked = m減算行クリック時のデフォルト値_退院時共同指導加算1
            clientF.date退院時共同指導加算1回目_指導日._My日付 = m減算行クリック時のデフォルト値_退院時共同指導加算_指導日1
            i介護保険情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2 = m減算行クリック時のデフォルト値_退院時共同指導加算_FK事業所2
            clientF.chk退院時共同指導加算_2回目.Checked = m減算行クリック時のデフォルト値_退院時共同指導加算2
            clientF.date退院時共同指導加算2回目_指導日._My日付 = m減算行クリック時のデフォルト値_退院時共同指導加算_指導日2
        Else
            i介護保険情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 = ""
            i介護保険情報._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2 = ""
        End If

        clientF.chkサービス提供体制強化加算.Checked = m減算行クリック時のデフォルト値_サービス提供体制加算
        画面_中山間地域事業所.Checked = m減算行クリック時のデフォルト値_中山間事業所加算
        画面_中山間地域利用者.Checked = m減算行クリック時のデフォルト値_中山間利用者加算

        mIsScreen2Dataの処理中 = bef_160717
        clientF = Nothing
    End Sub

    ''' <summary>
    ''' Uses the first non-medical monthly row of this service type for the selected provider.
    ''' Without one, only the terminal-care button record is set. With one, the discharge, special
    ''' management, emergency, qualifier and terminal controls are loaded from month-level data with
    ''' the flag raised.
    ''' </summary>
    Private Sub s_set看護系加算のデフォルト設定()
        Dim i月単位情報データ As c請求_月単位情報 = 請求_利用者情報()._p予定または実績_月単位情報DBデータ
        Dim i月間スケジュールList As List(Of c月間DB_データ) = 請求_利用者情報()._p予定または実績_月間DBデータ_リスト

        Dim i月間スケジュール As c月間DB_データ = Nothing

        For Each 月間1行 As c月間DB_データ In i月間スケジュールList
            If mData.スケジュールデータ.intサービス種類 <> 月間1行.Intサービス種類 Then Continue For
            If 月間1行.Is医療訪問看護スケジュール Then Continue For

            If m選択済み_FK_事業所 <> 月間1行.FK_サービス事業所 Then Continue For

            i月間スケジュール = 月間1行
            Exit For
        Next

        If i月間スケジュール Is Nothing Then
            With DirectCast(mData.介護保険情報_スケジュールデータ, c介護保険_13訪問看護_定期巡回)
                If "" = ._p13看護系_ターミナルケア加算_ボタンから算定した_FK_事業所 _
                AndAlso クライアントForm.chkターミナルケア.Checked Then
                    ._p13看護系_ターミナルケア加算_ボタンから算定した_FK_事業所 = .dbFK_サービス事業所
                End If
            End With
        Else
            With DirectCast(mData.介護保険情報_スケジュールデータ, c介護保険_13訪問看護_定期巡回)

                Dim befIsScreen2Data As Boolean = mIsScreen2Dataの処理中
                mIsScreen2Dataの処理中 = True

                クライアントForm.chk退院時共同指導加算.Checked = If(クライアントForm.chk初回加算.Checked OrElse Not i月単位情報データ._pIs退院時共同指導加算を算定中, 0, 1)
                クライアントForm.chk退院時共同指導加算_1回目.Checked = If("" = i月単位情報データ._p退院時共同指導加算_FK_事業所_1回目, False, True)
                クライアントForm.date退院時共同指導加算1回目_指導日._My日付 = i月単位情報データ.対象_XX_退院時共同指導加算_摘要_指導日_1回目

                クライアントForm.chk退院時共同指導加算_2回目.Checked = If("" = i月単位情報データ._p退院時共同指導加算_FK_事業所_2回目, False, True)
                クライアントForm.date退院時共同指導加算2回目_指導日._My日付 = i月単位情報データ.対象_XX_退院時共同指導加算_摘要_指導日_2回目

                クライアントForm.chk特別管理加算.Checked = If("" = i月単位情報データ.対象_13_特別管理 OrElse 0 >= InStr(i月単位情報データ.対象_13_特別管理, i月間スケジュール.FK_サービス事業所), 0, 1)
                クライアントForm.rdo特別管理加算Ⅰ.Checked = If(2 = ToInt(i月単位情報データ.対象_13_特別管理加算区分, False), True, False)
                クライアントForm.rdo特別管理加算Ⅱ.Checked = If(3 = ToInt(i月単位情報データ.対象_13_特別管理加算区分, False), True, False)

                If クライアントForm.chk特別管理加算.Checked Then
                    ._p13看護系_特別管理加算_月単位情報_FK_事業所 = i月間スケジュール.FK_サービス事業所
                    ._p13看護系_特別管理加算_区分 = i月単位情報データ.対象_13_特別管理加算区分
                End If

                クライアントForm.chk緊急時訪問加算.Checked = If("" = i月単位情報データ.対象_13_緊急時訪問 OrElse 0 >= InStr(i月単位情報データ.対象_13_緊急時訪問, i月間スケジュール.FK_サービス事業所), 0, 1)
                If クライアントForm.chk緊急時訪問加算.Checked Then
                    ._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = i月間スケジュール.FK_サービス事業所
                End If

                クライアントForm.cmb資格者区分.SelectedIndex = -1
                ' Maps the stored qualifier to combo positions: 0 to item 1, 1 to item 2 and 2 to
                ' item 3. An empty value or any other value leaves no item selected.
                If "" = i月間スケジュール.対象_13_資格者区分 Then
                ElseIf 0 = ToInt(i月間スケジュール.対象_13_資格者区分, False) Then
                    クライアントForm.cmb資格者区分.SelectedIndex = 1
                ElseIf 1 = ToInt(i月間スケジュール.対象_13_資格者区分, False) Then
                    クライアントForm.cmb資格者区分.SelectedIndex = 2
                ElseIf 2 = ToInt(i月間スケジュール.対象_13_資格者区分, False) Then
                    クライアントForm.cmb資格者区分.SelectedIndex = 3
                End If

                クライアントForm.chkターミナルケア.Checked = If("" = i月単位情報データ.対象_13_ターミナル OrElse i月単位情報データ.対象_13_ターミナル <> m選択済み_FK_事業所, 0, 1)
                If クライアントForm.chkターミナルケア.Checked Then
                    クライアントForm.date死亡日._My日付 = i月単位情報データ.ターミナルケア_摘要_死亡日
                Else
                    クライアントForm.date死亡日._My日付 = Nothing
                End If

                mIsScreen2Dataの処理中 = befIsScreen2Data
            End With
        End If

    End Sub

    ''' <summary>
    ''' Checks first-visit when any service-type-13 row of the selected provider has first-visit
    ''' value 2; it never unchecks the box.
    ''' </summary>
    Private Sub s_set初回加算のデフォルト設定()
        For Each 月間1行 As c月間DB_データ In 請求_利用者情報()._p予定または実績_月間DBデータ_リスト

            If 13 <> 月間1行.Intサービス種類 Then Continue For
            If m選択済み_FK_事業所 <> 月間1行.FK_サービス事業所 Then Continue For

            If ToInt(月間1行.対象_13_初回加算, False) = 2 Then
                クライアントForm.chk初回加算.Checked = True
                Exit For
            End If
        Next
    End Sub
#End Region


End Class
