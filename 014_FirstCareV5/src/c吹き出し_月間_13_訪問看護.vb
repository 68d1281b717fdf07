' Edits one monthly or weekly schedule entry for visiting nursing in a popup form and keeps its
' add-on flags consistent with the other schedules of the month. The constructor builds the form
' and wires its controls to one handler. クライアントForm_Myプログラム開始 then runs 初期表示処理, which copies the
' schedule's stored codes into the controls. After that, each user change goes through
' クライアントForm_Value_Changed, which applies cross-add-on rules. InvokeScreen2Data then writes the
' controls back into the schedule and rebuilds it, and s_setコントロール有効_無効 refreshes which controls
' are enabled. The shared flag mIsScreen2Dataの処理中 blocks re-entry while controls are being set
' from code.
Imports TaskModule

''' <summary>
''' Derived from the common popup base. It supplies this form's controls through the overridden 画面_
''' properties and adds the rules for the visiting-nursing add-ons.
''' </summary>
Public Class c吹き出し_月間_13_訪問看護
    Inherits c吹き出し_画面_共通


    Sub New(ByRef iスケジュールデータ As c月間スケジュール13_訪問看護,
            ByRef riyosyaInf As c請求_利用者情報,
            ByRef i提供票_日付リスト() As Boolean,
            ByVal i中山間地域事業所リスト As List(Of String),
            ByVal i中山間地域利用者リスト As List(Of String),
            ByVal i初回加算事業所リスト As List(Of String),
            ByVal iスケジュール内全事業所リスト As List(Of String),
            Optional ByVal i医療_請求_利用者情報 As c医療_請求_利用者情報 = Nothing,
            Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing,
            Optional ByVal i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing)

        ' The flag stays True until the end of 初期表示処理. Until then, every control event raised
        ' while the form is being filled is dropped by the handlers in this class.
        mIsScreen2Dataの処理中 = True

        ' Only the first two characters of the service type are kept, so a service type starting
        ' with "13" yields "13".
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_13_訪問看護

        ' The previous client form is kept in Run.SaveクライアントForm before this form replaces it in
        ' Run.クライアントForm.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        ' Handlers are attached to the controls of the form created just above, so this call must
        ' come after the form is assigned.
        AddHandler_Sub()

        ' The form is already assigned at this point, so the 画面_ properties, which read
        ' クライアントForm, return its controls here.
        mData = New c吹き出し_データ_共通(MyBase.CreateControlList, riyosyaInf, iスケジュールデータ, i医療_請求_利用者情報)

        ' The caller's monthly and weekly lists replace those held by mData only when they are
        ' given. Otherwise mData keeps what its constructor set.
        If i月間スケジュール_リスト IsNot Nothing Then
            mData._月間スケジュール_リスト = i月間スケジュール_リスト
        End If
        If i週間スケジュール_リスト IsNot Nothing Then
            mData._週間スケジュール_リスト = i週間スケジュール_リスト
        End If

        '----------------
        m初回加算事業所リスト = i初回加算事業所リスト

        チェック用中山間地域事業所リスト = i中山間地域事業所リスト
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト

        ' ReDim to 31 gives indexes 0 to 31, so days 1 to 31 index directly and slot 0 stays
        ' unused. With no input list, every day stays False.
        ReDim m提供票日付リスト(31)
        ' When a day list is given, the calendar is disabled and days 1 to 31 are copied, so the
        ' input must have at least 32 elements.
        If i提供票_日付リスト IsNot Nothing Then
            '初期表示中に操作させないため
            クライアントForm.dateカレンダー.Enabled = False

            For i As Integer = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next
        End If

    End Sub


    ''' <summary>
    ''' Per-day flags indexed 1 to 31, passed on to 初期表示_共通 during the first display.
    ''' </summary>
    Private m提供票日付リスト() As Boolean
    ''' <summary>
    ''' Re-entry guard. While True, the event handlers and InvokeScreen2Data return at once. Code
    ''' that sets controls programmatically saves it, forces it True and restores it afterwards.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean
    ''' <summary>
    ''' List of offices passed to the initial-visit add-on checks at first display and after an
    ''' office change.
    ''' </summary>
    Private m初回加算事業所リスト As List(Of String)

    ''' <summary>
    ''' Office chosen in the dialog. It is set at first display and on office selection, and it is
    ''' used to find this office's existing monthly and weekly records and to fill the satellite
    ''' combo.
    ''' </summary>
    Private m選択済み_FK_事業所 As String
    ''' <summary>
    ''' Special management division recorded when the office is set. It is used to re-select radio Ⅰ
    ''' or Ⅱ when the user ticks special management again.
    ''' </summary>
    Private m特別管理加算区分_設定済み値 As String
    ''' <summary>
    ''' Office defaults for the emergency, special management and nursing-system add-ons. A user
    ''' choice whose first character differs from the default triggers an informational message, but
    ''' only when the schedule has an office.
    ''' </summary>
    Private m緊急時訪問看護加算_デフォルト値 As String
    Private m特別管理体制_デフォルト値 As String
    Private m看護体制強化加算_デフォルト値 As String


    ''' <summary>
    ''' Each field is set to the sender by クライアントForm_Value_Changed just for one InvokeScreen2Data
    ''' call and is cleared before and after it. InvokeScreen2Data therefore reassigns the office
    ''' owning an add-on only when that add-on's own control caused the change.
    ''' </summary>
    Private mCtl_chk緊急時加算 As Control
    Private mCtl_chk特別管理加算 As Control
    Private mCtl_chk退院時共同 As Control
    Private mCtl_chkターミナル As Control

#Region " 変数 緊急時訪問 "
#End Region

#Region " 変数 特別管理 "

    ''' <summary>
    ''' Popup form whose controls all overridden 画面_ properties return.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_13_訪問看護

#End Region

    '''<summary></summary>
    Public mData As c吹き出し_データ_共通

    '''<summary></summary>
    Overrides ReadOnly Property 画面_base背景 As PictureBox
        Get
            ' Each override below maps one screen slot of the base class to the matching control
            ' on this form.
            Return クライアントForm.base背景
        End Get
    End Property
    Overrides ReadOnly Property 画面_picタイトル As PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property
    Overrides ReadOnly Property 画面_lblサービス種類タイトル As Label
        Get
            Return クライアントForm.lblサービス種類タイトル
        End Get
    End Property
    Overrides ReadOnly Property 画面_dateカレンダー As MyCalendar
        Get
            Return クライアントForm.dateカレンダー
        End Get
    End Property

    Overrides ReadOnly Property 画面_text開始時間 As MyTime
        Get
            Return クライアントForm.time開始時間
        End Get
    End Property
    Overrides ReadOnly Property 画面_text終了時間 As MyTime
        Get
            Return クライアントForm.time終了時間
        End Get
    End Property

    Overrides ReadOnly Property 画面_lbl時間間隔 As Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property

    Overrides ReadOnly Property 画面_lbl開始日 As My3Dパネル
        Get
            ' This form has no start or end date panel, so both date-panel slots return Nothing.
            Return Nothing
        End Get
    End Property
    Overrides ReadOnly Property 画面_lbl終了日 As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Overrides ReadOnly Property 画面_lblMsg As Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property
    Overrides ReadOnly Property 画面_lbl単位数 As Label
        Get
            Return クライアントForm.lbl単位数
        End Get
    End Property
    Overrides ReadOnly Property 画面_lbl事業所名称 As Label
        Get
            Return クライアントForm.lbl事業所名称
        End Get
    End Property
    Overrides ReadOnly Property 画面_OK_ボタン As Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property
    Overrides ReadOnly Property 画面_Cancel_ボタン As Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property
    Overrides ReadOnly Property 画面_削除_ボタン As Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ツールチップ As ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算 As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chkサービス提供体制強化加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域 As System.Windows.Forms.Panel
        Get
            ' Panel2, CheckBox1 and CheckBox4 serve as the region panel and the mountainous-area
            ' office and user checkboxes.
            Return クライアントForm.Panel2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_中山間地域事業所 As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.CheckBox1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_中山間地域利用者 As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.CheckBox4
        End Get
    End Property


    Public Overrides ReadOnly Property 画面_同一建物居住減算_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio同一建物居住減算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_同一建物居住減算_20人以上 As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio同一建物居住減算_20人以上
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_同一建物居住減算_50人以上 As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio同一建物居住減算_50人以上
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ターミナルケア加算 As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chkターミナルケア
        End Get
    End Property

#Region " 週間スケジュール用 "

    Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            ' Casts the current schedule to the type-13 class. The cast throws if mData holds
            ' another schedule type.
            Return DirectCast(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._週間データ用_曜日
        End Get
    End Property
    ''' <summary>
    ''' Builds a new type-13 schedule for the given start and end times and office. Every add-on
    ''' argument is copied from the current schedule, which InvokeScreen2Data has already filled
    ''' from the controls. The arguments are positional and must follow the order of the
    ''' c月間スケジュール13_訪問看護 constructor, and one of them is fixed to "1.非該当".
    ''' </summary>
    Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim mC As c月間スケジュール13_訪問看護 = Nothing

        Dim スケジュール As c月間スケジュール13_訪問看護 = mData.スケジュールデータ

        ' When processing medical visiting nursing, an empty medical record is created if missing,
        ' so the last constructor argument is not Nothing.
        If Me.Is医療訪問看護処理中 Then   '訴求
            If スケジュール._医療_訪問看護スケジュール Is Nothing Then スケジュール._医療_訪問看護スケジュール = New c医療_月間DB_データ
        End If
        ' The time band is read from the night/early-morning combo at call time. It is not
        ' recomputed from the start time here.
        Dim 時間帯区分2 As en.訪問看護_時間帯区分 = クライアントForm.cmb訪問看護_夜間深夜.selected区分

        mC = New c月間スケジュール13_訪問看護(fc.ToInt(スケジュール.サービス種類),
                                     True,
                                     スケジュール.更新キー,
                                     jjV2,
                                     mData.請求_利用者情報.公費リスト,
                                     サービス開始日時,
                                     サービス終了日時,
                                     時間帯区分2,
                                     スケジュール._s資格者区分,
                                     スケジュール._s有無_ターミナルケア,
                                     "1.非該当",
                                     スケジュール._s死亡日,
                                     スケジュール._s有無_二人訪問,
                                     スケジュール._s有無_二人訪問_30分未満,
                                     スケジュール._s複数訪問,
                                     スケジュール._s有無_時間延長,
                                     スケジュール._s有無_緊急時訪問看護,
                                     スケジュール._s特別管理加算区分,
                                     スケジュール._s有無_緊急時夜朝加算,
                                     スケジュール._s指定済み_緊急時訪問加算_FK_事業所,
                                     スケジュール._s指定済み_特別管理加算_FK_事業所,
                                     スケジュール._s指定済み_特別管理加算_区分,
                                     スケジュール._s指定済み_退院時共同指導加算_FK_事業所_1回目,
                                     スケジュール._s指定済み_退院時共同指導加算_サービス種類_1回目,
                                     スケジュール._s摘要_指導加算_指導日_1回目,
                                     スケジュール._s指定済み_退院時共同指導加算_FK_事業所_2回目,
                                     スケジュール._s指定済み_退院時共同指導加算_サービス種類_2回目,
                                     スケジュール._s摘要_指導加算_指導日_2回目,
                                     スケジュール._s指定済み_ターミナルケア加算_FK_事業所,
                                     スケジュール.対象_XX_サービス提供体制強化,
                                     スケジュール.Is中山間地域_事業所加算,
                                     スケジュール.Is中山間地域_利用者加算,
                                     スケジュール._s有無_初回加算,
                                     スケジュール._s有無_介護連携強化加算,
                                     スケジュール._s有無_看護体制強化加算,
                                     スケジュール._s有無_一日で２回超,
                                     スケジュール._s有無_強制でリハビリ2超,
                                     加算_同一建物居住減算_20人以上Or50人以上,
                                     スケジュール._s摘要_連携加算_出席日,
                                     スケジュール.FK_サテライト,
                                     スケジュール._医療_訪問看護スケジュール)

        Return mC
    End Function

#End Region    '週間スケジュール用

#Region " 初期表示処理 "

    ''' <summary>
    ''' Startup order: common control setup, then the weekly layout or the visible calendar for
    ''' monthly mode, and finally the data-to-control fill.
    ''' </summary>
    Overrides Sub クライアントForm_Myプログラム開始()

        With クライアントForm

            InitContorols()

            If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
                InitControls_週間()
            Else

                .dateカレンダー.Visible = True
            End If
        End With
        初期表示処理()
    End Sub

    ''' <summary>
    ''' Drops the form reference only; disposal is left to the caller.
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
    ''' Copies the stored codes of the current schedule into the controls. The guard is still True
    ''' from the constructor, so none of these assignments runs a handler. At the end the guard is
    ''' cleared and InvokeScreen2Data runs once to compute the result, then the office list is
    ''' refreshed.
    ''' </summary>
    Public Sub 初期表示処理()

        With クライアントForm
            ' The satellite combo stays disabled; its items are filled only when the schedule
            ' already has an office.
            .cmbサテライト情報.Enabled = False
            'サービス事業所
            Dim m As c月間スケジュール13_訪問看護 = mData.スケジュールデータ

            Dim jjV2 As cCashJigyosyo
            ' With an empty office FK the office defaults stay unset. Their comparisons then
            ' produce no message, because each message also requires a non-empty office.
            If "" <> m.FK_事業所 Then
                jjV2 = mCashManager.Get_サービス事業所情報_PK_Key(m.FK_事業所)

                m選択済み_FK_事業所 = m.FK_事業所
                ' At first display, the emergency and special-management defaults come from the
                ' 詳細_ properties. After an office change they come from the f_Get事象優先_ functions,
                ' keyed by service type and billing month.
                m緊急時訪問看護加算_デフォルト値 = jjV2.詳細_訪問看護_緊急時訪問看護加算
                m特別管理体制_デフォルト値 = jjV2.詳細_訪問看護_特別管理体制

                m特別管理加算区分_設定済み値 = m._s指定済み_特別管理加算_区分

                ' The current division is copied from the designated division, so the
                ' special-management checkbox below tests the designated value.
                m._s特別管理加算区分 = m._s指定済み_特別管理加算_区分

                ' The billing month is turned into a year-month integer for the office lookup.
                m看護体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_訪問看護_看護体制強化加算(m.intサービス種類, fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初))

                cデータ_サテライト情報.makeItemsサテライト情報(クライアントForm.cmbサテライト情報, m選択済み_FK_事業所, Microsoft.VisualBasic.Left(mData.スケジュールデータ.サービス種類, 2))
                .cmbサテライト情報.SelectedValue = m.FK_サテライト

            End If

            .cmb資格者区分.SelectedItem = m._s資格者区分

            ' 訪問看護-複数名訪問
            '----------------------------------------------
            If "4" = Mid(m._s複数訪問, 1, 1) OrElse "5" = Mid(m._s複数訪問, 1, 1) Then
                ' 複数名訪問-Ⅱ の場合

                .radio複数名訪問Ⅱ_30分未満.Checked = "4" = Mid(m._s複数訪問, 1, 1)
                .radio複数名訪問Ⅱ_30分以上.Checked = "5" = Mid(m._s複数訪問, 1, 1)

            Else

                If "2" = Mid(m._s有無_二人訪問, 1, 1) Then
                    ' 複数名訪問 は、指定されている。
                    .radio複数名訪問_30分未満.Checked = "2" = Mid(m._s有無_二人訪問_30分未満, 1, 1)
                    .radio複数名訪問_30分以上.Checked = "2" <> Mid(m._s有無_二人訪問_30分未満, 1, 1)

                Else
                    ' 未指定なら 複数名訪問　なし
                    .radio複数名訪問_なし.Checked = True

                End If
            End If
            '----------------------------------------------
            .chk1時間30分以上.Checked = ("2" = Mid(m._s有無_時間延長, 1, 1))
            ' Emergency is shown ticked only when its flag starts with "2" and the designated
            ' office is this schedule's office. A flag designated to another office leaves the box
            ' clear.
            .chk緊急時訪問加算.Checked = ("2" = Mid(m._s有無_緊急時訪問看護, 1, 1)) AndAlso (m._s指定済み_緊急時訪問加算_FK_事業所 = m.FK_事業所)
            ' fc.ToInt of the division must exceed 1, so "2.Ⅰ" or "3.Ⅱ" qualifies and "1.なし" does
            ' not. The designated office must also match.
            .chk特別管理加算.Checked = (1 < FCLib.fc.ToInt(m._s特別管理加算区分)) AndAlso (m._s指定済み_特別管理加算_FK_事業所 = m.FK_事業所)

            ' Division 2 selects Ⅰ and 3 selects Ⅱ. In any other case both radios are cleared and
            ' disabled.
            If .chk特別管理加算.Checked AndAlso 2 = FCLib.fc.ToInt(m._s指定済み_特別管理加算_区分) Then
                .rdo特別管理加算Ⅰ.Checked = True
            ElseIf .chk特別管理加算.Checked AndAlso 3 = FCLib.fc.ToInt(m._s指定済み_特別管理加算_区分) Then
                .rdo特別管理加算Ⅱ.Checked = True
            Else
                .rdo特別管理加算Ⅰ.Checked = False
                .rdo特別管理加算Ⅱ.Checked = False

                .rdo特別管理加算Ⅰ.Enabled = False
                .rdo特別管理加算Ⅱ.Enabled = .rdo特別管理加算Ⅰ.Enabled

            End If

            .chk緊急時訪問_夜朝加算.Checked = "2" = Mid(m._s有無_緊急時夜朝加算, 1, 1)
            .chk初回加算.Checked = check初回加算_初期表示(m._s有無_初回加算, m初回加算事業所リスト, m.FK_事業所)
            ' Discharge joint guidance is ticked only when initial visit is not, because the
            ' handler refuses both in the same month.
            .chk退院時共同指導加算.Checked = (Not .chk初回加算.Checked) AndAlso 請求_利用者情報._p予定または実績_月単位情報DBデータ._pIs退院時共同指導加算を算定中

            ' A round with no office gets Date.MinValue. Otherwise it gets the guidance date
            ' stored in the month record.
            .date退院時共同指導加算1回目_指導日._My日付 = FCLib.DateJp.CDate(IIf("" <> 請求_利用者情報._p予定または実績_月単位情報DBデータ._p退院時共同指導加算_FK_事業所_1回目, 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_摘要_指導日_1回目, Date.MinValue))
            .date退院時共同指導加算2回目_指導日._My日付 = FCLib.DateJp.CDate(IIf("" <> 請求_利用者情報._p予定または実績_月単位情報DBデータ._p退院時共同指導加算_FK_事業所_2回目, 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_摘要_指導日_2回目, Date.MinValue))

            .chk退院時共同指導加算_1回目.Checked = "" <> 請求_利用者情報._p予定または実績_月単位情報DBデータ._p退院時共同指導加算_FK_事業所_1回目
            .chk退院時共同指導加算_2回目.Checked = "" <> 請求_利用者情報._p予定または実績_月単位情報DBデータ._p退院時共同指導加算_FK_事業所_2回目

            .chk看護介護職員連携加算.Checked = 2 = FCLib.fc.ToInt(m._s有無_介護連携強化加算)

            ' Existing monthly and weekly records of the office can override the month-level
            ' add-ons and the discharge rounds only when an office is set.
            If m.FK_事業所 <> "" Then
                s_set月単位のXX加算_デフォルト値()
                s_set退院時共同指導加算_デフォルト値()
            End If

            ' 資格者区分ＯＮ

            クライアントForm.cmb資格者区分.SelectedIndex = -1
            If m._s資格者区分 = "" Then

            ElseIf 0 = fc.ToInt(m._s資格者区分) Then
                クライアントForm.cmb資格者区分.SelectedIndex = 1
            ElseIf 1 = fc.ToInt(m._s資格者区分) Then
                クライアントForm.cmb資格者区分.SelectedIndex = 2
            ElseIf 2 = fc.ToInt(m._s資格者区分) Then
                クライアントForm.cmb資格者区分.SelectedIndex = 3

            End If

            ' The band combo is chosen from the service name, or from the start time if there is
            ' no name, when emergency is off or the early/night emergency add-on is on. Emergency
            ' alone forces index 0 and disables the combo, the same rule the change handler
            ' enforces.
            If (Not .chk緊急時訪問加算.Checked) OrElse .chk緊急時訪問_夜朝加算.Checked Then
                If m.サービス名称 <> "" Then
                    クライアントForm.cmb訪問看護_夜間深夜.selectIndexFromサービス名称(m.サービス名称)
                ElseIf Not FCLib.mAdo.isNullDate(m.サービス開始_日時) Then
                    Dim 時間帯区分 As en.訪問看護_時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(fc.d日付関係.時間HM(m.サービス開始_日時))
                    クライアントForm.cmb訪問看護_夜間深夜.selectIndexFrom時間帯区分(時間帯区分)
                End If
            Else
                クライアントForm.cmb訪問看護_夜間深夜.SelectedIndex = 0
                クライアントForm.cmb訪問看護_夜間深夜.Enabled = False
            End If

            ' The terminal-care panel is shown only on the actual-results tab, and only when no
            ' office has yet been recorded for terminal care in this month's actual data.
            Dim boolパネルを表示する As Boolean = False
            '実績でターミナル指定なし主治医から新規依頼を受けた
            If Run.MajorNo = en.タブボタン_番号.実績管理 Then
                If 請求_利用者情報.DB月単位情報_実績.ターミナルケア算定_FK_事業所 = "" Then
                    boolパネルを表示する = True
                End If
            End If
            .panelターミナルケア.Visible = boolパネルを表示する

            .date死亡日._My日付 = m._s死亡日
            .chkターミナルケア.Checked = ("2" = Mid(m._s有無_ターミナルケア, 1, 1))

            ' For own-company users the rehab-over-2 option is hidden. Otherwise it is enabled
            ' only for qualification 2 and ticked when its flag starts with "2".
            If 請求_利用者情報.保険証情報.Is自社の利用者 Then
                .chkリハビリ2超.Visible = False
            Else
                .chkリハビリ2超.Enabled = (2 = fc.ToInt(m._s資格者区分))
                .chkリハビリ2超.Checked = ("2" = Mid(m._s有無_強制でリハビリ2超, 1, 1))

                .chkリハビリ2超.Visible = True

            End If

            ' Nursing-system code 3 selects Ⅰ and 2 selects Ⅱ; anything else selects なし.
            .radio看護体制強化加算_なし.Checked = (2 <> FCLib.fc.ToInt(m._s有無_看護体制強化加算) AndAlso 3 <> FCLib.fc.ToInt(m._s有無_看護体制強化加算))
            .radio看護体制強化加算_Ⅱ.Checked = (2 = FCLib.fc.ToInt(m._s有無_看護体制強化加算))
            .radio看護体制強化加算_Ⅰ.Checked = (3 = FCLib.fc.ToInt(m._s有無_看護体制強化加算))

            ' Existing same-office monthly records may override the boxes set above, so this step
            ' runs after the per-schedule values.
            s_set看護系加算のデフォルト設定()

            初期表示_共通(m提供票日付リスト)

            ' The guard must be cleared first, because InvokeScreen2Data returns immediately while
            ' it is True.
            mIsScreen2Dataの処理中 = False

            InvokeScreen2Data()

            s_set退院時共同指導加算_ツールチップ()


        End With


        ' 選択事業所は、画面表示後実行
        m事業所リスト.RefreshJigyosyoList()

    End Sub
#End Region


#Region " サービス事業所選択後処理 "
    ''' <summary>
    ''' Runs after the user picks an office, and is ignored during the first fill. It reloads the
    ''' office defaults for the billing month and the satellite items, then reconciles each add-on.
    ''' </summary>
    Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)

        ' The add-ons handled here are emergency, special management, initial visit and terminal
        ' care, plus the nursing-system radios.
        If mIsScreen2Dataの処理中 Then Exit Sub

        Dim m As c月間スケジュール13_訪問看護 = mData.スケジュールデータ

        Dim 年月int As Integer = fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初)

        m選択済み_FK_事業所 = jjV2.PK_サービス事業者
        cデータ_サテライト情報.makeItemsサテライト情報(クライアントForm.cmbサテライト情報, m選択済み_FK_事業所, Microsoft.VisualBasic.Left(mData.スケジュールデータ.サービス種類, 2))

        m緊急時訪問看護加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_訪問看護_緊急時加算(m.intサービス種類, 年月int)
        m特別管理体制_デフォルト値 = jjV2.f_Get事象優先_事業所体制_訪問看護_特別管理加算(m.intサービス種類, 年月int)
        m特別管理加算区分_設定済み値 = m._s指定済み_特別管理加算_区分
        m看護体制強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_訪問看護_看護体制強化加算(m.intサービス種類, 年月int)

        ' The guard is forced True so the Checked changes in the block below do not re-run the
        ' change handler. The special-management reset after the block runs with the restored
        ' guard, so its changes can reach the handler.
        Dim b As Boolean = mIsScreen2Dataの処理中
        mIsScreen2Dataの処理中 = True

        With クライアントForm

            If .chk緊急時訪問加算.Checked Then
                '表示されている事業所が他所でも、事業所変更による加算チェックの無効化はしない

                If f_Is同一時間帯以外のスケジュールあり(データ_週間or月間, mData.スケジュールデータ, 請求_利用者情報.DB週間プラン_リスト, 請求_利用者情報._p予定または実績_月間DBデータ_リスト, 画面_dateカレンダー._My選択日リスト) Then
                    If jjV2.PK_サービス事業者 <> m._s指定済み_緊急時訪問加算_FK_事業所 Then
                        .chk緊急時訪問加算.Checked = False
                    End If
                Else
                    m._s指定済み_緊急時訪問加算_FK_事業所 = jjV2.PK_サービス事業者
                End If
            Else
                ' When the box is clear, picking the office that is already designated ticks it
                ' again.
                If jjV2.PK_サービス事業者 = m._s指定済み_緊急時訪問加算_FK_事業所 Then
                    .chk緊急時訪問加算.Checked = True
                End If
            End If

            If .chk特別管理加算.Checked Then
                '同一時間帯以外にスケジュールがあればチェックを解除
                If f_Is同一時間帯以外のスケジュールあり(データ_週間or月間, mData.スケジュールデータ, 請求_利用者情報.DB週間プラン_リスト, 請求_利用者情報._p予定または実績_月間DBデータ_リスト, 画面_dateカレンダー._My選択日リスト) Then
                    If jjV2.PK_サービス事業者 <> m._s指定済み_特別管理加算_FK_事業所 Then
                        .chk特別管理加算.Checked = False
                        .rdo特別管理加算Ⅰ.Checked = False
                        .rdo特別管理加算Ⅱ.Checked = False
                    End If
                Else
                    m._s指定済み_特別管理加算_FK_事業所 = jjV2.PK_サービス事業者
                End If
            Else
                ' Special management is re-ticked only when the new office is designated and the
                ' stored division is at least 2.
                If jjV2.PK_サービス事業者 = m._s指定済み_特別管理加算_FK_事業所 Then
                    If 2 <= FCLib.fc.ToInt(m._s指定済み_特別管理加算_区分) Then
                        .chk特別管理加算.Checked = True
                    End If
                End If
            End If

            ' Initial visit is re-evaluated for the schedule's office against the initial-visit
            ' office list.
            .chk初回加算.Checked = check初回加算_事業所変更時(.chk初回加算.Checked, m初回加算事業所リスト, m.FK_事業所)

            ' If the office's terminal-care value for this type and month is below 2, terminal
            ' care is cleared and the death date emptied.
            If FCLib.fc.ToInt(jjV2.f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(m.intサービス種類, 年月int)) < 2 Then
                .chkターミナルケア.Checked = False
                .date死亡日._My日付 = Nothing
            End If

            ' If the office's emergency default is not 2, the box is cleared regardless of the
            ' reconciling above.
            If 2 <> FCLib.fc.ToInt(m緊急時訪問看護加算_デフォルト値) Then
                クライアントForm.chk緊急時訪問加算.Checked = False
            End If

            ' The designation follows the box. A ticked box with no designation, or one designated
            ' to this office, designates this office. Otherwise, if this office was designated,
            ' the designation is emptied. For example, with office "A" designated and the default
            ' rule clearing the box, the designation becomes empty.
            If .chk緊急時訪問加算.Checked AndAlso (m._s指定済み_緊急時訪問加算_FK_事業所 = "" OrElse jjV2.PK_サービス事業者 = m._s指定済み_緊急時訪問加算_FK_事業所) Then
                m._s指定済み_緊急時訪問加算_FK_事業所 = jjV2.PK_サービス事業者
            ElseIf jjV2.PK_サービス事業者 = m._s指定済み_緊急時訪問加算_FK_事業所 Then
                m._s指定済み_緊急時訪問加算_FK_事業所 = ""
            End If

            ' The nursing-system radios are reset to the new office's default: 3 selects Ⅰ, 2
            ' selects Ⅱ, anything else なし.
            .radio看護体制強化加算_なし.Checked = (2 <> FCLib.fc.ToInt(m看護体制強化加算_デフォルト値) AndAlso 3 <> FCLib.fc.ToInt(m看護体制強化加算_デフォルト値))
            .radio看護体制強化加算_Ⅱ.Checked = (2 = FCLib.fc.ToInt(m看護体制強化加算_デフォルト値))
            .radio看護体制強化加算_Ⅰ.Checked = (3 = FCLib.fc.ToInt(m看護体制強化加算_デフォルト値))

        End With
        mIsScreen2Dataの処理中 = b

        ' Special management follows the same pattern as emergency. An office default below 2
        ' clears the box, and releasing this office's designation also empties the designated
        ' division.
        If 2 > FCLib.fc.ToInt(m特別管理体制_デフォルト値) Then
            クライアントForm.chk特別管理加算.Checked = False
        End If

        If クライアントForm.chk特別管理加算.Checked AndAlso (m._s指定済み_特別管理加算_FK_事業所 = "" OrElse jjV2.PK_サービス事業者 = m._s指定済み_特別管理加算_FK_事業所) Then
            m._s指定済み_特別管理加算_FK_事業所 = jjV2.PK_サービス事業者
        ElseIf jjV2.PK_サービス事業者 = m._s指定済み_特別管理加算_FK_事業所 Then
            m._s指定済み_特別管理加算_FK_事業所 = ""
            m._s指定済み_特別管理加算_区分 = ""
        End If

        ' Defaults from this office's existing records are applied last, so they win over the
        ' office-level defaults above.
        s_set看護系加算のデフォルト設定()
        s_set月単位のXX加算_デフォルト値()

        s_set退院時共同指導加算_デフォルト値()

    End Sub
#End Region

#Region " 画面表示後処理 "

    ''' <summary>
    ''' Runs two blocking checks before saving and returns False if either asks to stop.
    ''' </summary>
    Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Dim blcst As Boolean = False

        '---------------------------------------------------------------
        '訪問看護　介護と医療
        'blcst=判定チェック
        check訪問看護_介護と医療_同日算定(mData._月間スケジュール_リスト, mData.スケジュールデータ, mData.スケジュールデータ.日付リスト, blcst)
        If blcst Then
            Return False
        End If
        '---------------------------------------------------------------

        If f_Is同日に訪問看護リハビリ２超スケジュールが存在するため中断するか(データ_週間or月間, mData.スケジュールデータ, 請求_利用者情報.DB週間プラン_リスト, 請求_利用者情報._p予定または実績_月間DBデータ_リスト, 画面_dateカレンダー._My選択日リスト) Then
            Return False
        End If

        Return True

    End Function

    Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean


        ' The assert fires when no office data is given. The method then returns True, with
        ' errItems replaced by a new empty list.
        fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)
        Dim rtn As Boolean = True

        Dim jiJyosyo As String = ""

        With mData.スケジュールデータ
            With iキャッシュ_データ

            End With
        End With

        Return rtn

    End Function

    ''' <summary>
    ''' Moves the control values into the schedule, rebuilds it and reports missing dates. Each
    ''' local starts at the "1.非該当"/"1.なし" code, so an unticked control writes that code. The guard
    ''' stops nested calls triggered by the Checked changes made here.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If mIsScreen2Dataの処理中 Then Return True

        mIsScreen2Dataの処理中 = True
        MyBase.InvokeScreen2Data()

        Dim str開始時間 As String = ""
        Dim str終了時間 As String = ""
        Dim errMsg As String
        Dim is夜朝加算時間帯 As Boolean

        Dim scd As c月間スケジュール13_訪問看護 = mData.スケジュールデータ

        Dim s資格者区分 As String = ""
        Dim s有無_緊急時訪問看護 As String = "1.非該当"
        Dim s特別管理加算区分 As String = "1.なし"
        Dim s有無_緊急時夜朝加算 As String = "1.非該当"
        Dim s有無_ターミナルケア As String = "1.非該当"
        Dim s死亡日 As Date = Nothing
        Dim s有無_二人訪問 As String = "1.非該当"
        Dim s有無_二人訪問_30分未満 As String = "1.非該当"
        Dim s複数訪問 As String = "1.なし"
        Dim s有無_時間延長 As String = "1.非該当"
        ' The designations start from the stored values and change only for the add-on whose
        ' control is in the mCtl_ fields.
        Dim s指定済み_緊急時訪問加算_FK_事業所 As String = scd._s指定済み_緊急時訪問加算_FK_事業所
        Dim s指定済み_特別管理加算_FK_事業所 As String = scd._s指定済み_特別管理加算_FK_事業所
        Dim s指定済み_ターミナルケア加算_FK_事業所 As String = scd._s指定済み_ターミナルケア加算_FK_事業所
        Dim 事業所FK As String = scd.FK_事業所
        Dim s摘要_連携加算_出席日 As Date = Nothing
        Dim s有無_強制でリハビリ2超 As String = "1.非該当"
        Dim s有無_看護体制強化加算 As String = "1.なし"
        Dim サービスコード As String = ""
        Dim s有無_初回加算 As String = "1.なし"
        Dim s有無_介護連携強化加算 As String = "1.なし"

        With クライアントForm
            ' OK is disabled at the start; s_setエラーステータス keeps it disabled when a required date is
            ' missing.
            .btnOK.Enabled = False

            If .cmb資格者区分.SelectedItem IsNot Nothing Then s資格者区分 = CStr(.cmb資格者区分.SelectedItem)

            '緊急時訪問加算
            If mCtl_chk緊急時加算 IsNot Nothing Then
                If .chk緊急時訪問加算.Checked Then
                    If s指定済み_緊急時訪問加算_FK_事業所 = "" Then
                        s指定済み_緊急時訪問加算_FK_事業所 = 事業所FK
                    ElseIf s指定済み_緊急時訪問加算_FK_事業所 <> 事業所FK Then
                        .chk緊急時訪問加算.Checked = False
                    End If
                Else
                    If s指定済み_緊急時訪問加算_FK_事業所 = 事業所FK Then s指定済み_緊急時訪問加算_FK_事業所 = ""
                End If
            End If
            ' When ticked and an office is set, the stored emergency value is the schedule's
            ' office FK. Otherwise it stays "1.非該当".
            If .chk緊急時訪問加算.Checked And mData.スケジュールデータ.FK_事業所 <> "" Then s有無_緊急時訪問看護 = mData.スケジュールデータ.FK_事業所

            '特別管理加算
            If mCtl_chk特別管理加算 IsNot Nothing Then
                If .chk特別管理加算.Checked Then
                    If s指定済み_特別管理加算_FK_事業所 = "" Then
                        s指定済み_特別管理加算_FK_事業所 = 事業所FK
                    ElseIf s指定済み_特別管理加算_FK_事業所 <> 事業所FK Then
                        .chk特別管理加算.Checked = False
                    End If
                Else
                    If s指定済み_特別管理加算_FK_事業所 = 事業所FK Then s指定済み_特別管理加算_FK_事業所 = ""
                End If
            End If
            ' A ticked box gives "2.Ⅰ" or "3.Ⅱ", or "" if no radio is chosen. An unticked box
            ' leaves "1.なし". The designated division is later set to this same value.
            If .chk特別管理加算.Checked And mData.スケジュールデータ.FK_事業所 <> "" Then
                If .rdo特別管理加算Ⅰ.Checked Then
                    s特別管理加算区分 = "2.Ⅰ"
                ElseIf .rdo特別管理加算Ⅱ.Checked Then
                    s特別管理加算区分 = "3.Ⅱ"
                Else
                    s特別管理加算区分 = ""
                End If
            End If

            'ターミナルケア加算
            If mCtl_chkターミナル IsNot Nothing Then
                If .chkターミナルケア.Checked Then
                    If s指定済み_ターミナルケア加算_FK_事業所 = "" Then
                        s指定済み_ターミナルケア加算_FK_事業所 = 事業所FK
                    ElseIf s指定済み_ターミナルケア加算_FK_事業所 <> 事業所FK Then
                        .chkターミナルケア.Checked = False
                    End If
                Else
                    If s指定済み_ターミナルケア加算_FK_事業所 = 事業所FK Then s指定済み_ターミナルケア加算_FK_事業所 = ""
                End If
            End If
            ' Unticking terminal care clears the death-date control, so the stored death date
            ' becomes Nothing.
            If .chkターミナルケア.Checked Then
                s有無_ターミナルケア = "2.該当"
            Else
                .date死亡日._My日付 = Nothing
            End If
            s死亡日 = .date死亡日._My日付

            '緊急時夜朝加算
            If Microsoft.VisualBasic.IsDate(.time開始時間.Text) Then
                str開始時間 = 画面_text開始時間.Text

                is夜朝加算時間帯 = False
                If .chk緊急時訪問加算.Checked Then
                    If "08:00" > str開始時間 OrElse "18:00" <= str開始時間 Then is夜朝加算時間帯 = True
                End If

                If is夜朝加算時間帯 Then
                    .chk緊急時訪問_夜朝加算.Enabled = True
                    If .chk緊急時訪問_夜朝加算.Checked Then s有無_緊急時夜朝加算 = "2.該当"
                Else
                    .chk緊急時訪問_夜朝加算.Enabled = False
                End If
            End If
            If Microsoft.VisualBasic.IsDate(.time終了時間.Text) Then str終了時間 = 画面_text終了時間.Text

            '複数名訪問
            If .radio複数名訪問_30分未満.Checked Then
                s有無_二人訪問 = "2.該当"
                s有無_二人訪問_30分未満 = "2.該当"
                s複数訪問 = "2." & .radio複数名訪問_30分未満.Text
            ElseIf .radio複数名訪問_30分以上.Checked Then
                s有無_二人訪問 = "2.該当"
                s有無_二人訪問_30分未満 = "1.非該当"
                s複数訪問 = "3." & .radio複数名訪問_30分以上.Text
            ElseIf .radio複数名訪問Ⅱ_30分未満.Checked Then
                s有無_二人訪問 = "2.該当"
                s有無_二人訪問_30分未満 = "2.該当"
                s複数訪問 = "4." & .radio複数名訪問Ⅱ_30分未満.Text
            ElseIf .radio複数名訪問Ⅱ_30分以上.Checked Then
                s有無_二人訪問 = "2.該当"
                s有無_二人訪問_30分未満 = "1.非該当"
                s複数訪問 = "5." & .radio複数名訪問Ⅱ_30分以上.Text
            End If

            If .chk1時間30分以上.Checked Then s有無_時間延長 = "2.該当"
            If .chk初回加算.Checked Then s有無_初回加算 = "2.あり"
            If .radio看護体制強化加算_Ⅰ.Checked Then s有無_看護体制強化加算 = "3.Ⅰ"
            If .radio看護体制強化加算_Ⅱ.Checked Then s有無_看護体制強化加算 = "2.Ⅱ"

            '退院時共同指導加算
            If Not .chk退院時共同指導加算.Checked AndAlso scd.FK_事業所 = scd._s指定済み_退院時共同指導加算_FK_事業所_1回目 Then .chk退院時共同指導加算_1回目.Checked = False
            If Not .chk退院時共同指導加算.Checked AndAlso scd.FK_事業所 = scd._s指定済み_退院時共同指導加算_FK_事業所_2回目 Then .chk退院時共同指導加算_2回目.Checked = False

            '介護連携強化加算
            If .chk看護介護職員連携加算.Checked Then s有無_介護連携強化加算 = "2.あり"
            ' The attendance date is kept only while the liaison add-on is ticked; otherwise the
            ' date control is cleared.
            If .chk看護介護職員連携加算.Checked Then
                s摘要_連携加算_出席日 = .date出席日._My日付
            Else
                .date出席日._My日付 = Nothing
            End If

            If .chkリハビリ2超.Checked Then s有無_強制でリハビリ2超 = "2.該当"
        End With

        scd._s資格者区分 = s資格者区分
        scd._s有無_二人訪問 = s有無_二人訪問
        scd._s有無_二人訪問_30分未満 = s有無_二人訪問_30分未満
        scd._s複数訪問 = s複数訪問
        scd._s有無_時間延長 = s有無_時間延長
        scd._s有無_緊急時訪問看護 = s有無_緊急時訪問看護
        scd._s特別管理加算区分 = s特別管理加算区分
        scd._s有無_緊急時夜朝加算 = s有無_緊急時夜朝加算
        scd._s有無_強制でリハビリ2超 = s有無_強制でリハビリ2超
        scd._s指定済み_緊急時訪問加算_FK_事業所 = s指定済み_緊急時訪問加算_FK_事業所
        scd._s指定済み_特別管理加算_FK_事業所 = s指定済み_特別管理加算_FK_事業所
        scd._s指定済み_特別管理加算_区分 = s特別管理加算区分

        ' A discharge round is taken or released only when it is unassigned or already owned by
        ' this service type and office. A round owned elsewhere is left alone. For example, round
        ' 1 held by office "B" stays with "B" even if this office "A" ticks it.
        If "" <> scd.FK_事業所 Then
            '退院時共同指導加算(１回目)
            If クライアントForm.chk退院時共同指導加算_1回目.Checked Then
                If "" = scd._s指定済み_退院時共同指導加算_FK_事業所_1回目 OrElse
                    (scd.intサービス種類 = scd._s指定済み_退院時共同指導加算_サービス種類_1回目 AndAlso scd.FK_事業所 = scd._s指定済み_退院時共同指導加算_FK_事業所_1回目) Then
                    scd._s指定済み_退院時共同指導加算_サービス種類_1回目 = mData.スケジュールデータ.intサービス種類
                    scd._s指定済み_退院時共同指導加算_FK_事業所_1回目 = scd.FK_事業所
                    scd._s摘要_指導加算_指導日_1回目 = クライアントForm.date退院時共同指導加算1回目_指導日._My日付
                End If
            Else
                If "" = scd._s指定済み_退院時共同指導加算_FK_事業所_1回目 OrElse
                    (scd.intサービス種類 = scd._s指定済み_退院時共同指導加算_サービス種類_1回目 AndAlso scd.FK_事業所 = scd._s指定済み_退院時共同指導加算_FK_事業所_1回目) Then
                    ' Releasing sets type 0, an empty office and no date. s_set退院時共同指導加算_デフォルト値
                    ' treats type 0 or an empty office as unassigned.
                    scd._s指定済み_退院時共同指導加算_サービス種類_1回目 = 0
                    scd._s指定済み_退院時共同指導加算_FK_事業所_1回目 = ""
                    scd._s摘要_指導加算_指導日_1回目 = Nothing
                End If
            End If

            '退院時共同指導加算(２回目)
            If クライアントForm.chk退院時共同指導加算_2回目.Checked Then
                If "" = scd._s指定済み_退院時共同指導加算_FK_事業所_2回目 OrElse
                    (scd.intサービス種類 = scd._s指定済み_退院時共同指導加算_サービス種類_2回目 AndAlso scd.FK_事業所 = scd._s指定済み_退院時共同指導加算_FK_事業所_2回目) Then
                    scd._s指定済み_退院時共同指導加算_サービス種類_2回目 = mData.スケジュールデータ.intサービス種類
                    scd._s指定済み_退院時共同指導加算_FK_事業所_2回目 = scd.FK_事業所
                    scd._s摘要_指導加算_指導日_2回目 = クライアントForm.date退院時共同指導加算2回目_指導日._My日付
                End If
            Else
                If "" = scd._s指定済み_退院時共同指導加算_FK_事業所_2回目 OrElse
                    (scd.intサービス種類 = scd._s指定済み_退院時共同指導加算_サービス種類_2回目 AndAlso scd.FK_事業所 = scd._s指定済み_退院時共同指導加算_FK_事業所_2回目) Then
                    scd._s指定済み_退院時共同指導加算_サービス種類_2回目 = 0
                    scd._s指定済み_退院時共同指導加算_FK_事業所_2回目 = ""
                    scd._s摘要_指導加算_指導日_2回目 = Nothing
                End If
            End If
        End If

        s_set退院時共同指導加算_ツールチップ()

        scd._s指定済み_ターミナルケア加算_FK_事業所 = s指定済み_ターミナルケア加算_FK_事業所
        scd._s有無_初回加算 = s有無_初回加算
        scd._s有無_介護連携強化加算 = s有無_介護連携強化加算
        scd._s摘要_連携加算_出席日 = s摘要_連携加算_出席日
        scd._s有無_看護体制強化加算 = s有無_看護体制強化加算
        scd._s有無_ターミナルケア = s有無_ターミナルケア
        scd._s死亡日 = s死亡日
        ' The service code is emptied before the schedule is rebuilt.
        scd.サービスコード = サービスコード

        errMsg = ""
        If errMsg <> "" Then
            scd.ErrMsg = errMsg
            s_setエラーステータス(errMsg)
        Else
            ' mData now holds the rebuilt object, while scd still points to the old one. This is
            ' why the checks below compare scd's designations with 新スケジュール.
            mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
            mData.スケジュールデータ.FK_サテライト = selectedValueCmbサテライト情報(クライアントForm.cmbサテライト情報)

            Dim 新スケジュール As c月間スケジュール13_訪問看護 = mData.スケジュールデータ

            ' Only own-company offices are checked for missing dates: an owned discharge round
            ' with no guidance date, liaison with no attendance date, and terminal care (when its
            ' box is visible) with no death date. A later message overwrites an earlier one.
            If "" <> 新スケジュール.FK_事業所 AndAlso mCashManager.mJisyaJoho.Is自社_サービス提供事業所(新スケジュール.intサービス種類, 新スケジュール.FK_事業所) Then

                If クライアントForm.chk退院時共同指導加算.Checked Then
                    If クライアントForm.chk退院時共同指導加算_1回目.Checked AndAlso
                        scd._s指定済み_退院時共同指導加算_サービス種類_1回目 = 新スケジュール.intサービス種類 AndAlso
                        scd._s指定済み_退院時共同指導加算_FK_事業所_1回目 = 新スケジュール.FK_事業所 Then
                        If FCLib.mAdo.isNullDate(新スケジュール._s摘要_指導加算_指導日_1回目) Then
                            s_setエラーステータス("退院時共同指導加算(１回目)の指導実施年月日を指定してください。")
                        End If
                    End If

                    If クライアントForm.chk退院時共同指導加算_2回目.Checked AndAlso
                        scd._s指定済み_退院時共同指導加算_サービス種類_2回目 = 新スケジュール.intサービス種類 AndAlso
                        scd._s指定済み_退院時共同指導加算_FK_事業所_2回目 = 新スケジュール.FK_事業所 Then
                        If FCLib.mAdo.isNullDate(新スケジュール._s摘要_指導加算_指導日_2回目) Then
                            s_setエラーステータス("退院時共同指導加算(２回目)の指導実施年月日を指定してください。")
                        End If
                    End If
                End If

                If 2 <= FCLib.fc.ToInt(scd._s有無_介護連携強化加算) Then
                    If FCLib.mAdo.isNullDate(新スケジュール._s摘要_連携加算_出席日) Then
                        s_setエラーステータス("介護連携強化加算の会議等出席日を指定してください。")
                    End If
                End If

                If クライアントForm.chkターミナルケア.Visible AndAlso 2 <= FCLib.fc.ToInt(scd._s有無_ターミナルケア) Then
                    If FCLib.mAdo.isNullDate(新スケジュール._s死亡日) Then
                        s_setエラーステータス("ターミナルケア加算の死亡日を指定してください。")
                    End If
                End If
            End If
        End If

        ' The guard is released and True is returned on every path.
        mIsScreen2Dataの処理中 = False
        Return True

    End Function

#End Region

#Region " 画面独自処理 "

    ''' <summary>
    ''' Shows the message, blanks the unit count and title, repaints the title picture and disables
    ''' OK, so an incomplete entry cannot be confirmed.
    ''' </summary>
    Private Sub s_setエラーステータス(ByVal iMsg As String)
        With クライアントForm
            .lblMsg.Text = iMsg
            .lbl単位数.Text = ""
            Me.タイトル_サービスコードと名称 = ""
            .picタイトル.Refresh()

            .btnOK.Enabled = False
        End With
    End Sub

#End Region


#Region " 画面コントロール変更イベント "
    ''' <summary>
    ''' 全てのコントロールの変更後処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As System.EventArgs)
        ' Common handler for every value control wired in AddHandler_Sub. It applies cross-add-on
        ' rules for the sender, then runs InvokeScreen2Data and refreshes the enabled states.
        ' Exits that untick a box raise CheckedChanged again, so the handler runs a second time
        ' with the new value.
        If mIsScreen2Dataの処理中 Then Exit Sub

        ' Only the sender's slot is set below, so all four slots are cleared first.
        mCtl_chk緊急時加算 = Nothing
        mCtl_chk特別管理加算 = Nothing
        mCtl_chk退院時共同 = Nothing
        mCtl_chkターミナル = Nothing


        ' Computed once before any box changes. It tells whether this type has other schedules
        ' besides the edited slot.
        Dim m同一時間帯以外のスケジュールあり = f_Is同一時間帯以外のスケジュールあり(データ_週間or月間, mData.スケジュールデータ, 請求_利用者情報.DB週間プラン_リスト, 請求_利用者情報._p予定または実績_月間DBデータ_リスト, 画面_dateカレンダー._My選択日リスト)

        With クライアントForm

            If TypeOf sender Is CheckBox Then
                Dim chk_sender As CheckBox = sender

                Dim 画面スケジュール As c月間スケジュール13_訪問看護 = mData.スケジュールデータ

                ' Ticking emergency while other schedules exist is refused when the month record
                ' already names a different office for this service type. With no other schedules,
                ' this schedule's office becomes the designation. An office default not starting
                ' with "2" then gives a notice.
                If chk_sender.Equals(クライアントForm.chk緊急時訪問加算) AndAlso クライアントForm.chk緊急時訪問加算.Checked Then
                    If m同一時間帯以外のスケジュールあり Then


                        '緊急時訪問加算を算定しているか
                        Dim 別の事業所FK = 請求_利用者情報._p予定または実績_月単位情報DBデータ._p緊急時訪問看護加算_FK_事業所(画面スケジュール.intサービス種類)

                        '加算をつけている同じサービス種類でひとつしか指定できない
                        If (Not Equals(別の事業所FK, "")) AndAlso (Not Equals(別の事業所FK, 画面スケジュール.FK_事業所)) Then

                            Dim 別の事業所kk = mCashManager.Get_サービス事業所情報_PK_Key(別の事業所FK)

                            MsgBox("緊急時訪問加算は、同一月内で１ヵ所しか指定できません。" & vbCr &
                                   "(指定済み事業所【" & 別の事業所kk.GetKobetuMeisyo(fc.ToInt(画面スケジュール.サービス種類)) & "】)")
                            Me.クライアントForm.chk緊急時訪問加算.Checked = False
                            Exit Sub
                        End If

                    Else
                        画面スケジュール._s指定済み_緊急時訪問加算_FK_事業所 = 画面スケジュール.FK_事業所
                    End If

                    If Not ("2" = Mid(m緊急時訪問看護加算_デフォルト値, 1, 1)) Then
                        '事業所情報の表示と異なる値を設定
                        If Me.mData.スケジュールデータ.FK_事業所 <> "" Then
                            ShowMsg("事業所情報の「緊急時訪問看護加算(" & m緊急時訪問看護加算_デフォルト値 & ")」と異なる値を設定しました")
                        End If
                    End If
                End If
                '---------------------------------------------------------------------------------2.緊急時訪問加算
                If chk_sender.Equals(クライアントForm.chk緊急時訪問加算) Then
                    mCtl_chk緊急時加算 = chk_sender
                End If

                '---------------------------------------------------------------------------------3.緊急時夜朝加算
                If chk_sender.Equals(クライアントForm.chk緊急時訪問加算) OrElse
                chk_sender.Equals(クライアントForm.chk緊急時訪問_夜朝加算) Then

                    If クライアントForm.chk緊急時訪問加算.Checked AndAlso (Not クライアントForm.chk緊急時訪問_夜朝加算.Checked) Then
                        クライアントForm.cmb訪問看護_夜間深夜.Enabled = False
                    Else
                        クライアントForm.cmb訪問看護_夜間深夜.Enabled = True

                        If mIsScreen2Dataの処理中 = False AndAlso chk_sender.Equals(クライアントForm.chk緊急時訪問_夜朝加算) Then
                            If Microsoft.VisualBasic.IsDate(画面_text開始時間.Text) AndAlso Microsoft.VisualBasic.IsDate(画面_text終了時間.Text) Then

                                set夜間早朝深夜加算From開始時刻()
                            End If
                        End If
                    End If
                End If

                '-------------------------------------------------------------------------------------------1. 特別管理加算区分
                Dim b_画面スケジュール As c月間スケジュール13_訪問看護 = mData.スケジュールデータ

                ' Special management uses the same one-office-per-month refusal as emergency. When
                ' allowed, the radios are enabled and Ⅰ or Ⅱ is restored from the recorded
                ' division if this office is designated. Unticking clears and disables both
                ' radios.
                If chk_sender.Equals(クライアントForm.chk特別管理加算) Then
                    If クライアントForm.chk特別管理加算.Checked Then

                        If m同一時間帯以外のスケジュールあり Then
                            Dim 別の事業所FK = 請求_利用者情報._p予定または実績_月単位情報DBデータ._p特別管理加算_FK_事業所(b_画面スケジュール.intサービス種類)

                            '加算をつけている同じサービス種類でひとつしか指定できない
                            If (Not Equals(別の事業所FK, "")) AndAlso (Not Equals(別の事業所FK, b_画面スケジュール.FK_事業所)) Then

                                Dim 別の事業所kk = mCashManager.Get_サービス事業所情報_PK_Key(別の事業所FK)

                                MsgBox("特別管理加算は、同一月内で１ヵ所しか指定できません。" & vbCr &
                                   "(指定済み事業所【" & 別の事業所kk.GetKobetuMeisyo(fc.ToInt(b_画面スケジュール.サービス種類)) & "】)")
                                Me.クライアントForm.chk特別管理加算.Checked = False
                                Exit Sub
                            End If

                            クライアントForm.rdo特別管理加算Ⅰ.Enabled = True
                            クライアントForm.rdo特別管理加算Ⅱ.Enabled = True

                            If b_画面スケジュール._s指定済み_特別管理加算_FK_事業所 <> "" Then
                                If b_画面スケジュール._s指定済み_特別管理加算_FK_事業所 = b_画面スケジュール.FK_事業所 Then

                                    If 2 = FCLib.fc.ToInt(m特別管理加算区分_設定済み値) Then
                                        クライアントForm.rdo特別管理加算Ⅰ.Checked = True
                                    ElseIf 3 = FCLib.fc.ToInt(m特別管理加算区分_設定済み値) Then
                                        クライアントForm.rdo特別管理加算Ⅱ.Checked = True
                                    End If
                                End If
                            End If
                        Else
                            '現時間帯事業所指定なし
                            b_画面スケジュール._s指定済み_特別管理加算_FK_事業所 = b_画面スケジュール.FK_事業所
                        End If

                        If Not ("2" = Mid(m特別管理体制_デフォルト値, 1, 1)) Then
                            '事業所情報の表示と異なる値を設定
                            If Me.mData.スケジュールデータ.FK_事業所 <> "" Then
                                ShowMsg("事業所情報の「特別管理体制(" & m特別管理体制_デフォルト値 & ")」と異なる値を設定しました")
                            End If
                        End If
                    Else
                        クライアントForm.rdo特別管理加算Ⅰ.Checked = False
                        クライアントForm.rdo特別管理加算Ⅰ.Enabled = False
                        クライアントForm.rdo特別管理加算Ⅱ.Checked = False
                        クライアントForm.rdo特別管理加算Ⅱ.Enabled = False
                    End If
                End If

                '-----------------------------------------------------------------------------------------------4. 特別管理加算
                If chk_sender.Equals(クライアントForm.chk特別管理加算) Then
                    mCtl_chk特別管理加算 = chk_sender
                End If

                '----------------------------------------------------------------------------------------------5-2. 初回加算

                If chk_sender.Equals(クライアントForm.chk退院時共同指導加算) Then

                    If クライアントForm.chk退院時共同指導加算.Checked Then
                        If クライアントForm.chk初回加算.Checked Then

                            MsgBox("初回加算と、退院時共同指導加算は、同一月内に両方は算定できません。")
                            Me.クライアントForm.chk退院時共同指導加算.Checked = False
                            Exit Sub

                        Else
                            ' 初回加算を算定していない場合
                        End If
                    End If
                End If

                '-------------------------------------------------------------------------------------------退院時共同指導加算
                If chk_sender.Equals(クライアントForm.chk退院時共同指導加算) Then
                    mCtl_chk退院時共同 = chk_sender
                End If

                Dim mC As c月間スケジュール13_訪問看護 = mData.スケジュールデータ

                'ターミナルケア算定事業所
                Dim 別の基本単位事業所FK As String = 請求_利用者情報._p予定または実績_月単位情報DBデータ._pターミナルケア加算_FK_事業所(mC.intサービス種類)

                '------------------------------------------------------------------------------------------6. ターミナルケア加算
                If chk_sender.Equals(クライアントForm.chkターミナルケア) AndAlso クライアントForm.chkターミナルケア.Checked Then

                    '(算定を付ける場合）
                    If (Not Equals(別の基本単位事業所FK, "")) AndAlso (Not Equals(別の基本単位事業所FK, mC.FK_事業所)) Then

                        Dim 別の事業所kk = mCashManager.Get_サービス事業所情報_PK_Key(別の基本単位事業所FK)

                        MsgBox("ターミナルケア加算は、１ヵ所しか指定できません。" & vbCr &
                                "(指定済み事業所【" & 別の事業所kk.GetKobetuMeisyo(fc.ToInt(mC.サービス種類)) & "】)")

                        Me.クライアントForm.chkターミナルケア.Checked = False
                        Exit Sub
                    End If

                End If

                If chk_sender.Equals(クライアントForm.chkターミナルケア) Then
                    mCtl_chkターミナル = chk_sender
                End If

                Dim p = mC

                '--------------------------------------------------------------------------------------------7.初回加算
                If chk_sender.Equals(クライアントForm.chk初回加算) AndAlso
                    クライアントForm.chk初回加算.Checked Then

                    If クライアントForm.chk退院時共同指導加算.Checked Then

                        Dim 事業所FK_1 = mC._s指定済み_退院時共同指導加算_FK_事業所_1回目
                        Dim 事業所FK_2 = mC._s指定済み_退院時共同指導加算_FK_事業所_2回目

                        If ("" = p.FK_事業所) OrElse (事業所FK_1 = p.FK_事業所) OrElse (事業所FK_2 = p.FK_事業所) Then
                            '同一月内に　　初回加算と、退院時共同指導加算は、算定できない
                            MsgBox("初回加算と、退院時共同指導加算は、同一月内に両方は算定できません。")
                            Me.クライアントForm.chk初回加算.Checked = False
                            Exit Sub
                        End If

                        Me.クライアントForm.chk退院時共同指導加算.Checked = False
                    End If
                End If

            End If


            If TypeOf sender Is RadioButton Then
                ' Choosing Ⅰ or Ⅱ also marks special management as the trigger, so
                ' InvokeScreen2Data reconciles its designation.
                If DirectCast(sender, RadioButton).Equals(クライアントForm.rdo特別管理加算Ⅰ) OrElse DirectCast(sender, RadioButton).Equals(クライアントForm.rdo特別管理加算Ⅱ) Then   '㋐
                    mCtl_chk特別管理加算 = sender

                End If
            End If


            ' Qualification 2 enables rehab-over-2. Any other value disables and unticks it under
            ' the guard, so that uncheck does not re-enter.
            If sender.Equals(クライアントForm.cmb資格者区分) Then

                With クライアントForm
                    If .cmb資格者区分.SelectedItem IsNot Nothing Then
                        Dim 資格者区分ValueStr As String = .cmb資格者区分.SelectedItem
                        If 2 = fc.ToInt(資格者区分ValueStr) Then
                            .chkリハビリ2超.Enabled = True
                        Else

                            Dim lastScreen2Data = mIsScreen2Dataの処理中
                            mIsScreen2Dataの処理中 = True

                            .chkリハビリ2超.Enabled = False
                            .chkリハビリ2超.Checked = False
                            mIsScreen2Dataの処理中 = lastScreen2Data

                        End If

                    End If
                End With
            End If


            ' A nursing-system choice whose first character differs from the office default (3 for
            ' Ⅰ, 2 for Ⅱ) gives a notice when an office is set.
            If sender.Equals(クライアントForm.radio看護体制強化加算_Ⅰ) AndAlso クライアントForm.radio看護体制強化加算_Ⅰ.Checked Then
                If "3" <> Mid(m看護体制強化加算_デフォルト値, 1, 1) Then
                    If Me.mData.スケジュールデータ.FK_事業所 <> "" Then
                        ShowMsg("事業所情報の「看護体制強化加算(月単位)(" & m看護体制強化加算_デフォルト値 & ")」と異なる値を設定しました")
                    End If
                End If
            End If
            If sender.Equals(クライアントForm.radio看護体制強化加算_Ⅱ) AndAlso クライアントForm.radio看護体制強化加算_Ⅱ.Checked Then
                If "2" <> Mid(m看護体制強化加算_デフォルト値, 1, 1) Then
                    If Me.mData.スケジュールデータ.FK_事業所 <> "" Then
                        ShowMsg("事業所情報の「看護体制強化加算(月単位)(" & m看護体制強化加算_デフォルト値 & ")」と異なる値を設定しました")
                    End If
                End If
            End If


        End With

        ' The transfer runs while the mCtl_ slot is still set. The slots are cleared afterwards,
        ' and the enabled states are recomputed from the final values.
        InvokeScreen2Data()


        mCtl_chk緊急時加算 = Nothing
        mCtl_chk特別管理加算 = Nothing
        mCtl_chk退院時共同 = Nothing
        mCtl_chkターミナル = Nothing


        s_setコントロール有効_無効()

    End Sub
    ''' <summary>
    ''' Routes every value control listed here to the one change handler. Time fields and calendar
    ''' clicks are not wired here; they arrive through the base-class overrides below.
    ''' </summary>
    Private Sub AddHandler_Sub()

        With クライアントForm

            AddHandler .cmb資格者区分.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk緊急時訪問加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk特別管理加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rdo特別管理加算Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rdo特別管理加算Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .chk緊急時訪問_夜朝加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chkターミナルケア.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .date死亡日._MyTextChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .radio複数名訪問_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio複数名訪問_30分未満.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio複数名訪問_30分以上.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio複数名訪問Ⅱ_30分未満.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio複数名訪問Ⅱ_30分以上.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .chk1時間30分以上.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk初回加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk退院時共同指導加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk看護介護職員連携加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .date出席日._MyTextChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .chk退院時共同指導加算_1回目.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk退院時共同指導加算_2回目.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .date退院時共同指導加算1回目_指導日._MyTextChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .date退院時共同指導加算2回目_指導日._MyTextChanged, AddressOf クライアントForm_Value_Changed


            ' Moving the mouse over the discharge box gives it focus.
            AddHandler .chk退院時共同指導加算.MouseMove, AddressOf chk退院時共同指導加算_MouseMove

            AddHandler .chkリハビリ2超.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .radio看護体制強化加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio看護体制強化加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio看護体制強化加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .cmb訪問看護_夜間深夜.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .cmbサテライト情報.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed

        End With

    End Sub

    '時間が変更された場合の処理
    Overrides Sub クライアントForm_XX_時間_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The base runs first, even during the initial fill. Afterwards, if both times are valid
        ' and the band combo is enabled, the band is re-derived from the start time before the
        ' transfer.
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)

        If mIsScreen2Dataの処理中 = True Then Exit Sub

        If Microsoft.VisualBasic.IsDate(画面_text開始時間.Text) AndAlso Microsoft.VisualBasic.IsDate(画面_text終了時間.Text) Then
            If クライアントForm.cmb訪問看護_夜間深夜.Enabled = True Then
                set夜間早朝深夜加算From開始時刻()
            End If
        End If

        InvokeScreen2Data()

    End Sub


    Private Sub set夜間早朝深夜加算From開始時刻()
        ' The band comes from the start-time text alone.
        Dim 加算区分 As en.訪問看護_時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(クライアントForm.time開始時間.Text)
        クライアントForm.cmb訪問看護_夜間深夜.selectIndexFrom時間帯区分(加算区分)
    End Sub
    Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As Date, ByVal dayList() As Boolean)

        ' The base handles the click first; the schedule is then recomputed unless the guard is
        ' set.
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)

        If mIsScreen2Dataの処理中 Then Exit Sub

        InvokeScreen2Data()

    End Sub

    ''' <summary>
    ''' Finds the first non-medical monthly record, and the first weekly plan, of this service type
    ''' at the selected office. In weekly mode the weekly plan is used if found, else the monthly
    ''' record. In monthly mode only the monthly record is used. From the chosen source, the liaison
    ''' and nursing-system controls and the initial-visit box are defaulted.
    ''' </summary>
    Private Sub s_set月単位のXX加算_デフォルト値()
        Dim r = 請求_利用者情報._p予定または実績_月単位情報DBデータ
        Dim md = 請求_利用者情報._p予定または実績_月間DBデータ_リスト
        Dim jjV2 = mCashManager.Get_サービス事業所情報_PK_Key(m選択済み_FK_事業所)

        Dim s = DirectCast(mData.スケジュールデータ, c月間スケジュール13_訪問看護)

        With クライアントForm

            Dim msched As c月間DB_データ = Nothing
            msched = (From m As c月間DB_データ In md Where
                          (m.Intサービス種類 = mData.スケジュールデータ.intサービス種類) And
                          (m.FK_サービス事業所 = m選択済み_FK_事業所) And
                          (m._医療_月間DB_データ Is Nothing)).FirstOrDefault

            Dim wsched As c週間DB_データ = Nothing
            For Each weekSched In 請求_利用者情報.DB週間プラン_リスト

                If weekSched.Intサービス種類 = mData.スケジュールデータ.intサービス種類 Then
                    If m選択済み_FK_事業所 = weekSched.FK_サービス事業所 Then
                        wsched = weekSched
                        Exit For
                    End If

                End If
            Next

            If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then

                If wsched IsNot Nothing Then

                    ' The controls are filled from the list for the schedule's office FK.
                    mData.s_Set月単位加算のデフォルト値_週間スケジュールリストから(
                                         s.FK_事業所,
                                         c吹き出し_データ_共通.en加算_定義名.種類13_介護職員連携強化加算,
                                         .chk看護介護職員連携加算,
                                         .date出席日)

                    mData.s_Set月単位加算のデフォルト値_週間スケジュールリストから(
                                         s.FK_事業所,
                                         c吹き出し_データ_共通.en加算_定義名.種類13_看護体制強化加算,
                                         .radio看護体制強化加算_なし, Nothing,
                                         .radio看護体制強化加算_Ⅱ, .radio看護体制強化加算_Ⅰ)

                    s_set既存スケジュールから_デフォルトセットする加算(wsched)
                Else
                    If msched IsNot Nothing Then

                        mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(
                            s.FK_事業所,
                            c吹き出し_データ_共通.en加算_定義名.種類13_介護職員連携強化加算,
                            .chk看護介護職員連携加算,
                            .date出席日)

                        mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(s.FK_事業所,
                                                                         c吹き出し_データ_共通.en加算_定義名.種類13_看護体制強化加算,
                                                                         .radio看護体制強化加算_なし, Nothing,
                                                                         .radio看護体制強化加算_Ⅱ, .radio看護体制強化加算_Ⅰ)

                        s_set既存スケジュールから_デフォルトセットする加算(msched)
                    End If
                End If
            Else
                If msched IsNot Nothing Then

                    mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(
                        s.FK_事業所,
                        c吹き出し_データ_共通.en加算_定義名.種類13_介護職員連携強化加算,
                        .chk看護介護職員連携加算,
                        .date出席日)

                    mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(s.FK_事業所,
                                                                         c吹き出し_データ_共通.en加算_定義名.種類13_看護体制強化加算,
                                                                         .radio看護体制強化加算_なし, Nothing,
                                                                         .radio看護体制強化加算_Ⅱ, .radio看護体制強化加算_Ⅰ)

                    s_set既存スケジュールから_デフォルトセットする加算(msched)
                End If

            End If
        End With
    End Sub
    ''' <summary>
    ''' Copies the initial-visit flag from an existing monthly record. The guard and message
    ''' suppression stay on during the copy so no handler or notice fires, and both are restored
    ''' afterwards.
    ''' </summary>
    Private Sub s_set既存スケジュールから_デフォルトセットする加算(ByVal i月間スケジュール As c月間DB_データ)
        Dim lastScreen2Data As Boolean = mIsScreen2Dataの処理中

        mIsScreen2Dataの処理中 = True
        s_set共通コントロール_メッセージ抑止フラグ(True)

        With i月間スケジュール

            cVal.ToCheckBox_あり(Me.クライアントForm.chk初回加算, .対象_13_初回加算)

        End With
        s_set共通コントロール_メッセージ抑止フラグ(False)
        mIsScreen2Dataの処理中 = lastScreen2Data

    End Sub

    Private Sub s_set既存スケジュールから_デフォルトセットする加算(ByVal i週間スケジュール As c週間DB_データ)
        Dim lastScreen2Data As Boolean = mIsScreen2Dataの処理中

        mIsScreen2Dataの処理中 = True
        s_set共通コントロール_メッセージ抑止フラグ(True)

        With i週間スケジュール

        End With

        s_set共通コントロール_メッセージ抑止フラグ(False)
        mIsScreen2Dataの処理中 = lastScreen2Data

    End Sub

    ''' <summary>
    ''' Runs only in monthly mode. A round is ticked, with its date loaded, when its designated type
    ''' is above 0 and its office is non-empty. The main box is ticked when either round is and
    ''' initial visit is not. The tooltip is refreshed in both modes.
    ''' </summary>
    Private Sub s_set退院時共同指導加算_デフォルト値()
        Dim scd As c月間スケジュール13_訪問看護 = mData.スケジュールデータ

        Dim b As Boolean

        With クライアントForm
            If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then

            Else
                b = mIsScreen2Dataの処理中
                mIsScreen2Dataの処理中 = True

                If 0 < scd._s指定済み_退院時共同指導加算_サービス種類_1回目 AndAlso "" <> scd._s指定済み_退院時共同指導加算_FK_事業所_1回目 Then
                    .chk退院時共同指導加算_1回目.Checked = True
                    .date退院時共同指導加算1回目_指導日._My日付 = scd._s摘要_指導加算_指導日_1回目
                End If

                If 0 < scd._s指定済み_退院時共同指導加算_サービス種類_2回目 AndAlso "" <> scd._s指定済み_退院時共同指導加算_FK_事業所_2回目 Then
                    .chk退院時共同指導加算_2回目.Checked = True
                    .date退院時共同指導加算2回目_指導日._My日付 = scd._s摘要_指導加算_指導日_2回目
                End If

                If Not .chk初回加算.Checked Then
                    If .chk退院時共同指導加算_1回目.Checked OrElse
                        .chk退院時共同指導加算_2回目.Checked Then
                        .chk退院時共同指導加算.Checked = True
                    End If
                End If
                mIsScreen2Dataの処理中 = b
            End If

            s_set退院時共同指導加算_ツールチップ()

        End With

    End Sub
    ''' <summary>
    ''' The tooltip lists round 1 and round 2 on separate lines. An unassigned round reads "- 指定なし
    ''' -". Otherwise the line shows an own/other marker, found by comparing with the own-company
    ''' office for that type, then the office name and the numbered service-type name.
    ''' </summary>
    Private Sub s_set退院時共同指導加算_ツールチップ()
        Dim scd As c月間スケジュール13_訪問看護 = mData.スケジュールデータ

        With クライアントForm
            Dim msg As String = ""
            Dim サービス種類 As Integer
            Dim 事業所FK As String

            サービス種類 = scd._s指定済み_退院時共同指導加算_サービス種類_1回目
            事業所FK = scd._s指定済み_退院時共同指導加算_FK_事業所_1回目
            msg &= "《１回目》"
            If 事業所FK = "" Then
                msg &= "- 指定なし -"
            Else
                msg &= IIf(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(サービス種類) = 事業所FK, "●自社●", "○他社○")
                msg &= " " & mCashManager.Get_サービス事業所情報_PK_Key(事業所FK).GetKobetuMeisyo(サービス種類)
                msg &= " 【" & c請求_基本.Getサービス種類名称(サービス種類, en.Getサービス種類名称_オプション.番号つき) & "】"
            End If
            msg &= vbCrLf

            サービス種類 = scd._s指定済み_退院時共同指導加算_サービス種類_2回目
            事業所FK = scd._s指定済み_退院時共同指導加算_FK_事業所_2回目
            msg &= "《２回目》"
            If 事業所FK = "" Then
                msg &= "- 指定なし -"
            Else
                msg &= IIf(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(サービス種類) = 事業所FK, "●自社●", "○他社○")
                msg &= " " & mCashManager.Get_サービス事業所情報_PK_Key(事業所FK).GetKobetuMeisyo(サービス種類)
                msg &= " 【" & c請求_基本.Getサービス種類名称(サービス種類, en.Getサービス種類名称_オプション.番号つき) & "】"

            End If
            .ToolTip1.SetToolTip(.chk退院時共同指導加算, msg)

        End With

    End Sub


    ''' <summary>
    ''' 同日に介護保険と医療保険の訪問看護が算定されていないか
    ''' </summary>
    Public Shared Sub check訪問看護_介護と医療_同日算定(
                    ByVal i月間スケジュール As List(Of c月間DB_データ),
                    ByVal iNewData As c請求_基本,
                    ByVal arg請求_日付 As c請求_基本.c請求_日付,
                    ByRef isCancel As Boolean)


        ' The new schedule counts as care insurance unless its code is a medical visiting-nursing
        ' code. Records of types 13 and 63, other than this schedule (same update key), are
        ' grouped by their start day. A day is an error when the new schedule has a service on it
        ' and the insurances differ.
        Dim isTarget_介護 = Not mAdo_Welnolio.Is医療訪問看護_サービスコード(iNewData.サービス種類, iNewData.サービスコード)

        ' Each day is stored once, in scan order. For example, days 3 and 10 become "3,10" in the
        ' message.
        Dim listErrDay As New List(Of Integer)

        For Each md In i月間スケジュール

            If (13 = md.Intサービス種類) OrElse (63 = md.Intサービス種類) Then
                If iNewData.更新キー = md.更新キー Then
                    '----- 自身のデータ -----
                Else
                    Dim i As Integer = fc.d日付関係.日付D_Int(md.サービス開始日時)

                    If md._医療_月間DB_データ IsNot Nothing Then
                        ' 既存のデータが医療保険

                        If 0 < arg請求_日付.サービス日(0, i) Then
                            If isTarget_介護 Then
                                If Not listErrDay.Contains(i) Then listErrDay.Add(i)
                            End If
                        End If
                    Else
                        ' 既存のデータが介護保険

                        If 0 < arg請求_日付.サービス日(0, i) Then
                            If Not isTarget_介護 Then
                                If Not listErrDay.Contains(i) Then listErrDay.Add(i)
                            End If
                        End If
                    End If
                End If
            End If
        Next

        If 0 < listErrDay.Count Then

            Dim msgDays As String = ""
            For j = 0 To listErrDay.Count - 1
                msgDays &= listErrDay(j)
                If j < listErrDay.Count - 1 Then msgDays &= ","
            Next

            ' isCancel is written only when a conflict exists. Closing the message with Shift held
            ' continues; otherwise the save is cancelled.
            If showMessage訪問看護_介護と医療_同日算定(isTarget_介護, msgDays) Then

                isCancel = False

            Else

                isCancel = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' msgg1 names the insurance already claimed and msgg2 the new one. For example, care with "3"
    ''' reads "3日は、医療保険の訪問看護を算定済みです。" followed by "同日に介護保険…". The box has only OK, so the result is
    ''' True only if Shift is down when it closes.
    ''' </summary>
    Public Shared Function showMessage訪問看護_介護と医療_同日算定(
                                ByVal isTarget介護 As Boolean,
                                ByVal msgDays As String) As Boolean

        Dim msgg1 As String = ""
        Dim msgg2 As String = ""

        If isTarget介護 Then
            msgg1 = "医療"
            msgg2 = "介護"
        Else
            msgg1 = "介護"
            msgg2 = "医療"
        End If

        If MsgBox(String.Format("{0}日は、{1}保険の訪問看護を算定済みです。" & vbCrLf & "同日に{2}保険の訪問看護は算定できません。",
                                                 msgDays, msgg1, msgg2)) = MsgBoxResult.Ok Then

            If My.Computer.Keyboard.ShiftKeyDown Then

                Return True
            Else

                Return False
            End If
        End If

        Return False

    End Function


    ''' <summary>
    ''' Each discharge round is editable when the month record's round is unassigned or owned by
    ''' this type and office, and the schedule has an office. Round boxes need the main box ticked;
    ''' dates also need their round ticked. The radios, death date and attendance date follow their
    ''' own checkboxes.
    ''' </summary>
    Private Sub s_setコントロール有効_無効()
        With クライアントForm

            Dim s = mData.スケジュールデータ
            Dim 呼び出し元_有効 As Boolean = False
            Dim 呼び出し元_有効2 As Boolean = False
            If "" = 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_FK_事業所_1回目 OrElse
                (s.intサービス種類 = 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_サービス種類_1回目 AndAlso
                    s.FK_事業所 = 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_FK_事業所_1回目) Then

                If "" <> s.FK_事業所 Then

                    '◆自社と他者が混在する場合、1つ目が自社で2つ目が他社の場合　②不可
                    '①他者へ変更可
                    呼び出し元_有効 = True

                End If
            End If

            If "" = 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_FK_事業所_2回目 OrElse
                (s.intサービス種類 = 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_サービス種類_2回目 AndAlso
                    s.FK_事業所 = 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_XX_退院時共同指導加算_FK_事業所_2回目) Then

                If "" <> s.FK_事業所 Then

                    '◆自社と他者が混在する場合、1つ目が自社で2つ目が他社の場合　②不可
                    '①他者へ変更可
                    呼び出し元_有効2 = True

                End If
            End If

            ' The discharge group can be changed only in monthly mode.
            .chk退院時共同指導加算.Enabled = (データ_週間or月間 = FCLib.en.吹き出し_週間or月間.月間)
            .Label16.Enabled = (データ_週間or月間 = FCLib.en.吹き出し_週間or月間.月間)
            .date退院時共同指導加算1回目_指導日.Parent.Enabled = (データ_週間or月間 = FCLib.en.吹き出し_週間or月間.月間)
            .chk退院時共同指導加算_1回目.Enabled = .chk退院時共同指導加算.Checked AndAlso 呼び出し元_有効
            .chk退院時共同指導加算_2回目.Enabled = .chk退院時共同指導加算.Checked AndAlso 呼び出し元_有効2
            .date退院時共同指導加算1回目_指導日.Enabled = .chk退院時共同指導加算.Checked AndAlso .chk退院時共同指導加算_1回目.Checked AndAlso 呼び出し元_有効
            .date退院時共同指導加算2回目_指導日.Enabled = .chk退院時共同指導加算.Checked AndAlso .chk退院時共同指導加算_2回目.Checked AndAlso 呼び出し元_有効2


            .rdo特別管理加算Ⅰ.Enabled = .chk特別管理加算.Checked
            .rdo特別管理加算Ⅱ.Enabled = .chk特別管理加算.Checked

            .date死亡日.Enabled = .chkターミナルケア.Checked

            .date出席日.Enabled = .chk看護介護職員連携加算.Checked


            '実績アサイン
            If Run.MinorNo = en.タブシート_番号.実績管理_アサインPro実績 Then

                .chk退院時共同指導加算.Enabled = False                            '21
                .Label16.Enabled = False                                     '21-4
                .zBase退院時共同指導加算_回数など.Enabled = False                    '21-2/3/4
            End If

        End With
    End Sub
    Private Sub chk退院時共同指導加算_MouseMove(ByVal sender As Object,
                                         ByVal e As System.Windows.Forms.MouseEventArgs)
        DirectCast(sender, Control).Focus()
    End Sub

    ''' <summary>
    ''' Returns True when another non-medical schedule of the same service type exists outside the
    ''' edited slot. In weekly mode, any weekly entry with a different update key counts. Otherwise
    ''' the monthly list is scanned. The calendar list is indexed by day 1 to 31.
    ''' </summary>
    Shared Function f_Is同一時間帯以外のスケジュールあり(
                              ByVal i週間または月間 As FCLib.en.吹き出し_週間or月間,
                              ByVal i吹き出し表示中のスケジュール_データ As c請求_基本,
                              ByVal i週間スケジュール_リスト As List(Of c週間DB_データ),
                              ByVal i月間スケジュール_リスト As List(Of c月間DB_データ),
                              ByVal iカレンダー選択日List() As Boolean) As Boolean

        Dim rtn As Boolean = False

        If i週間または月間 = FCLib.en.吹き出し_週間or月間.週間 Then

            If i週間スケジュール_リスト IsNot Nothing Then

                For Each mW In i週間スケジュール_リスト

                    If mW.Is医療訪問看護スケジュール Then
                    Else

                        If mW.Intサービス種類 = i吹き出し表示中のスケジュール_データ.intサービス種類 Then

                            '同一サービス種類で意外で一つしかない
                            If i吹き出し表示中のスケジュール_データ.更新キー <> mW.更新キー Then
                                rtn = True
                                Exit For
                            End If
                        End If
                    End If
                Next

            End If
        End If

        ' Provisional new entries are skipped. An entry on an unselected day counts. An entry on a
        ' selected day counts unless its start and end HH:MM both equal the edited schedule's,
        ' which also skips the edited schedule itself. For example, with the edited slot at
        ' 10:00–11:00 on selected day 5, another 10:00–11:00 on day 5 is ignored, 14:00 on day 5
        ' counts, and any entry on unselected day 12 counts.
        If rtn Then

        Else
            '同一サービス種類で意外で一つしかない
            If i月間スケジュール_リスト IsNot Nothing Then

                For Each m As c月間DB_データ In i月間スケジュール_リスト

                    If m.Is医療訪問看護スケジュール Then
                    Else

                        If m.Intサービス種類 = i吹き出し表示中のスケジュール_データ.intサービス種類 Then  '秀丸689
                            If m.Is提供票で仮の新規スケジュール Then Continue For '秀丸689
                            Dim i As Integer = fc.d日付関係.日付D_Int(m.サービス開始日時)

                            If iカレンダー選択日List(i) Then

                                ' 選択日（分）でサービスがあれば、前単位数の更新
                                If (fc.d日付関係.時間HM(m.サービス開始日時) = fc.d日付関係.時間HM(i吹き出し表示中のスケジュール_データ.サービス開始_日時)) AndAlso
                               (fc.d日付関係.時間HM(m.サービス終了日時) = fc.d日付関係.時間HM(i吹き出し表示中のスケジュール_データ.サービス終了_日時)) Then

                                    '-----クリア処理-----
                                Else

                                    rtn = True
                                    Exit For
                                End If
                            Else

                                rtn = True
                                Exit For
                            End If

                        End If
                    End If

                Next
            End If
        End If

        Return rtn

    End Function

    ''' <summary>
    ''' Applies only to a type-13 schedule with qualification 2 that does not itself force
    ''' rehab-over-2. For each selected day, it looks for another slot on that day with the same
    ''' type, office and qualification 2 that forces rehab-over-2. The first match asks Yes/No: No
    ''' returns True to stop, Yes returns False.
    ''' </summary>
    Public Shared Function f_Is同日に訪問看護リハビリ２超スケジュールが存在するため中断するか(
                                ByVal i週間または月間 As FCLib.en.吹き出し_週間or月間,
                                ByVal i吹き出し表示中のスケジュール_データ As c請求_基本,
                                ByVal i週間スケジュール_リスト As List(Of c週間DB_データ),
                                ByVal i月間スケジュール_リスト As List(Of c月間DB_データ),
                                ByVal iカレンダー選択日List() As Boolean) As Boolean

        Dim 月間スケジュール As c月間スケジュール13_訪問看護
        If TypeOf i吹き出し表示中のスケジュール_データ Is c月間スケジュール13_訪問看護 Then
            月間スケジュール = DirectCast(i吹き出し表示中のスケジュール_データ, c月間スケジュール13_訪問看護)
        Else
            Return False
        End If

        If 2 = fc.ToInt(月間スケジュール._s資格者区分) Then

        Else
            Return False
        End If

        '同日内に、資格者区分が同じで、２超しているサービスが存在する場合は中断
        'スケジュール作成の場合に、リハビリ２超もする必要がある場合があるので中止する

        If 2 = fc.ToInt(月間スケジュール._s有無_強制でリハビリ2超) Then
            Return False
        End If

        For iday As Integer = 1 To 31

            If iカレンダー選択日List(iday) Then

                If i週間または月間 = FCLib.en.吹き出し_週間or月間.月間 Then
                    '1週間の場合には、上位にサービスグリッドが表示されているので不要

                    Dim ret As String

                    For Each m As c月間DB_データ In i月間スケジュール_リスト

                        If fc.d日付関係.日付D_Int(m.サービス開始日時) = iday Then
                            If i吹き出し表示中のスケジュール_データ.intサービス種類 = m.Intサービス種類 Then
                                If i吹き出し表示中のスケジュール_データ.FK_事業所 = m.FK_サービス事業所 Then
                                    If 2 = fc.ToInt(m.対象_13_資格者区分) Then
                                        ' 資格者区分が同じ
                                        If (fc.d日付関係.時間HM(月間スケジュール.サービス開始_日時) = fc.d日付関係.時間HM(m.サービス開始日時)) AndAlso
                                            (fc.d日付関係.時間HM(月間スケジュール.サービス終了_日時) = fc.d日付関係.時間HM(m.サービス終了日時)) Then

                                            'クリア

                                        Else

                                            If 2 = fc.ToInt(m.対象_13_強制でリハビリ2超) Then
                                                ' ２超しているので中止

                                                ret = ""

                                                ret = String.Format("既存の【{0} {1}】の「２超」" & vbCr & "がクリアされますが、続行しますか？",
                                                                fc.d日付関係.和暦YMD(m.サービス開始日時), fc.d日付関係.時間HM(m.サービス開始日時))

                                                If MsgBox(ret, MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.No Then
                                                    Return True
                                                End If
                                                Return False

                                            End If
                                        End If

                                    End If
                                End If
                            End If

                        End If
                    Next

                Else
                    ' In weekly mode the day number becomes a weekday string within the schedule's
                    ' month, and weekly entries on that weekday are checked.
                    Dim Day As String = fc.d日付関係.曜日_String(fc.d日付関係.西暦YMD_Date日指定(i吹き出し表示中のスケジュール_データ.サービス開始_日時, iday))

                    Dim ret As String

                    For Each w As c週間DB_データ In i週間スケジュール_リスト

                        If Day = w.対象_曜日 Then
                            If i吹き出し表示中のスケジュール_データ.intサービス種類 = w.Intサービス種類 Then
                                If i吹き出し表示中のスケジュール_データ.FK_事業所 = w.FK_サービス事業所 Then
                                    If 2 = fc.ToInt(w.対象_13_資格者区分) Then
                                        ' 資格者区分が同じ
                                        If (fc.d日付関係.時間HM(月間スケジュール.サービス開始_日時) = fc.d日付関係.時間HM(w.サービス開始日時)) AndAlso
                                            (fc.d日付関係.時間HM(月間スケジュール.サービス終了_日時) = fc.d日付関係.時間HM(w.サービス終了日時)) Then

                                            'クリア

                                        Else

                                            If 2 = fc.ToInt(w.対象_13_強制でリハビリ2超) Then
                                                ' ２超しているので中止

                                                ret = ""

                                                ret = String.Format("既存の【{0} {1}】の「２超」" & vbCr & "がクリアされますが、続行しますか？",
                                                                Day, fc.d日付関係.時間HM(w.サービス開始日時))

                                                If MsgBox(ret, MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.No Then
                                                    Return True
                                                End If
                                                Return False
                                            End If
                                        End If

                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Next

        Return False

    End Function

    ''' <summary>
    ''' Scans this office's non-medical monthly records of the same type. The first match is kept,
    ''' and the death date comes from the last match that has one. With no match, a ticked terminal
    ''' box with no designation is designated to this office. With a match, the add-on boxes and
    ''' designations are reloaded from the month record under the guard.
    ''' </summary>
    Private Sub s_set看護系加算のデフォルト設定()
        Dim r = 請求_利用者情報._p予定または実績_月単位情報DBデータ
        Dim md = 請求_利用者情報._p予定または実績_月間DBデータ_リスト
        Dim s = DirectCast(mData.スケジュールデータ, c月間スケジュール13_訪問看護)

        With クライアントForm

            Dim 死亡日 As Date = Nothing

            Dim msched As c月間DB_データ = Nothing
            For Each m As c月間DB_データ In md

                If mData.スケジュールデータ.intサービス種類 = m.Intサービス種類 AndAlso
                        (Not m.Is医療訪問看護スケジュール) AndAlso
                        (m選択済み_FK_事業所 = m.FK_サービス事業所) Then
                    'サービス種類が一致して、sここの事業所のスケジュール且つ医療訪問看護でないもの

                    If msched Is Nothing Then
                        msched = m
                    End If

                    If FCLib.mAdo.isNullDate(m.対象_13_死亡日) Then

                    Else
                        死亡日 = m.対象_13_死亡日
                    End If
                End If

            Next

            If msched Is Nothing Then
                If "" = s._s指定済み_ターミナルケア加算_FK_事業所 AndAlso .chkターミナルケア.Checked Then
                    s._s指定済み_ターミナルケア加算_FK_事業所 = s.FK_事業所
                End If
            Else

                Dim b = mIsScreen2Dataの処理中
                mIsScreen2Dataの処理中 = True

                .chk退院時共同指導加算.Checked = (Not .chk初回加算.Checked) AndAlso 請求_利用者情報._p予定または実績_月単位情報DBデータ._pIs退院時共同指導加算を算定中

                .chk退院時共同指導加算_1回目.Checked = ("" <> r._p退院時共同指導加算_FK_事業所_1回目)
                .date退院時共同指導加算1回目_指導日._My日付 = r.対象_XX_退院時共同指導加算_摘要_指導日_1回目

                .chk退院時共同指導加算_2回目.Checked = ("" <> r._p退院時共同指導加算_FK_事業所_2回目)
                .date退院時共同指導加算2回目_指導日._My日付 = r.対象_XX_退院時共同指導加算_摘要_指導日_2回目

                ' Special management and emergency are ticked when the month record's value
                ' contains the matched office's FK (InStr above 0).
                .chk特別管理加算.Checked = ("" <> r.対象_13_特別管理) AndAlso
                                            (0 < InStr(r.対象_13_特別管理, msched.FK_サービス事業所))

                .rdo特別管理加算Ⅰ.Checked = (2 = fc.ToInt(r.対象_13_特別管理加算区分))
                .rdo特別管理加算Ⅱ.Checked = (3 = fc.ToInt(r.対象_13_特別管理加算区分))
                If .chk特別管理加算.Checked Then
                    s._s指定済み_特別管理加算_FK_事業所 = msched.FK_サービス事業所
                    s._s指定済み_特別管理加算_区分 = r.対象_13_特別管理加算区分
                End If

                .chk緊急時訪問加算.Checked = ("" <> r.対象_13_緊急時訪問) AndAlso
                                             (0 < InStr(r.対象_13_緊急時訪問, msched.FK_サービス事業所))
                If .chk緊急時訪問加算.Checked Then
                    s._s指定済み_緊急時訪問加算_FK_事業所 = msched.FK_サービス事業所
                End If

                ' Terminal care is ticked only when the month record's value equals the schedule's
                ' office exactly. The death date is loaded only then, otherwise it is cleared.
                .chkターミナルケア.Checked = ("" <> r.対象_13_ターミナル) AndAlso
                                             (r.対象_13_ターミナル = mData.スケジュールデータ.FK_事業所)

                If .chkターミナルケア.Checked Then
                    .date死亡日._My日付 = 死亡日
                Else
                    .date死亡日._My日付 = Nothing
                End If

                mIsScreen2Dataの処理中 = b
            End If
        End With

    End Sub

#End Region

End Class
