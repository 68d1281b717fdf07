' Provides the edit balloon for a preventive home-care (61) schedule entry: it binds the base
' screen class to the controls of f吹き出し_61_予防訪問介護, copies the form's choices into the shared
' schedule object, and has that schedule rebuilt with its unit count recalculated. The constructor
' installs the form and handlers, 初期表示処理 fills the controls from the stored schedule, and each
' later control change goes through InvokeScreen2Data. The flag mIsScreen2Dataの処理中 starts set, so
' no change event recomputes anything until initial display clears it. It also stops recursion
' when InvokeScreen2Data changes controls itself. The forced-monthly choice is written back to the
' user data only when OK is pressed in monthly mode.
Option Strict Off
Option Explicit On

Imports FCLib

Public Class c吹き出し_月間_61_予防訪問介護
    Inherits c吹き出し_画面_共通
    Public WithEvents クライアントForm As f吹き出し_61_予防訪問介護
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Indexed by day of month 1..31 (slot 0 unused); holds each day's care level, so a schedule
    ''' starting on the 15th uses entry 15.
    ''' </summary>
    Private m要介護度リスト As String() = New String(31) {}
    ''' <summary>
    ''' Per-day flags from the provision sheet, same 1..31 indexing; passed to 初期表示_共通 during
    ''' initial display.
    ''' </summary>
    Private m提供票日付リスト As Boolean()
    Private m初回加算事業所リスト As List(Of String)
    ''' <summary>
    ''' Starts set so events raised while the form is built and filled are ignored; it also guards
    ''' InvokeScreen2Data against re-entry from its own control changes.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True
    ''' <summary>
    ''' Set only around 初期表示処理, so the forced-monthly question is not asked while controls are
    ''' filled programmatically.
    ''' </summary>
    Private mIs初期表示処理中 As Boolean  '自動で強制月単位を設定される場合があるため
    ''' <summary>
    ''' In monthly mode it is loaded from the user's month data, updated by InvokeScreen2Data, and
    ''' saved back by btnOK_Click_Extra; in weekly mode it stays 無効.
    ''' </summary>
    Private mIs強制で月単位の算定 As Boolean
    ''' <summary>
    ''' Stored each time an office is chosen, even during processing, so later CheckBox2 changes can
    ''' be compared with the office setting.
    ''' </summary>
    Private mサービス提供責任者２級減算_デフォルト値 As String
    Sub New(ByRef iスケジュールデータ As c月間スケジュール61_予防訪問介護, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト As Boolean(), ByVal i初回加算事業所リスト As List(Of String), ByVal i中山間地域事業所リスト As List(Of String), ByVal i中山間地域利用者リスト As List(Of String), ByVal iスケジュール内全事業所リスト As List(Of String), Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing, Optional ByVal i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing)

        ' Only the first two characters of the service type select which offices the office list
        ' offers.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)
        クライアントForm = New f吹き出し_61_予防訪問介護()

        ' The form currently registered on Run is kept in SaveクライアントForm before this balloon's
        ' form replaces it.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        Call AddHandler_Sub()

        mData = New c吹き出し_データ_共通(Me.CreateControlList, riyosyaInf, CType(iスケジュールデータ, c請求_基本), Nothing)
        If Not i月間スケジュール_リスト Is Nothing Then mData._月間スケジュール_リスト = i月間スケジュール_リスト
        If Not i週間スケジュール_リスト Is Nothing Then mData._週間スケジュール_リスト = i週間スケジュール_リスト
        m初回加算事業所リスト = i初回加算事業所リスト
        チェック用中山間地域事業所リスト = i中山間地域事業所リスト '中山間地域 事業所チェック処理
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト '中山間地域 利用者チェック処理
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト

        m提供票日付リスト = New Boolean(31) {}
        ' When a provision sheet is given, the calendar is disabled and its day flags are copied.
        ' Without one, every day stays false.
        If Not i提供票_日付リスト Is Nothing Then
            クライアントForm.dateカレンダー.Enabled = 無効 '提供票が選択されている間は、日付が選択できない。
            For i = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next
        End If
        ' Care levels are copied per day so that Createサービス種類別スケジュール can choose the level for the
        ' day a service starts.
        For i = 1 To 31
            Me.m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next
    End Sub
#Region "基本処理"
    ''' <summary>
    ''' These overrides let the shared base class work on this form's controls. Several map
    ''' generically named designer controls to specific meanings, for example CheckBox3 for
    ''' mountain-area office and RadioButton1 to RadioButton5 for the treatment-improvement levels.
    ''' </summary>
    Overrides ReadOnly Property 画面_base背景() As System.Windows.Forms.PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property
    Overrides ReadOnly Property 画面_picタイトル() As System.Windows.Forms.PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property
    Overrides ReadOnly Property 画面_lblサービス種類タイトル() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblサービス種類タイトル
        End Get
    End Property
    Overrides ReadOnly Property 画面_dateカレンダー() As MyCalendar
        Get
            Return クライアントForm.dateカレンダー
        End Get
    End Property
    Overrides ReadOnly Property 画面_text開始時間() As MyTime
        Get
            Return クライアントForm.time開始時間
        End Get
    End Property
    Overrides ReadOnly Property 画面_text終了時間() As MyTime
        Get
            Return クライアントForm.time終了時間
        End Get
    End Property
    Overrides ReadOnly Property 画面_lbl時間間隔() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property
    ''' <summary>
    ''' No start or end date panel exists on this form, so both properties return Nothing.
    ''' </summary>
    Overrides ReadOnly Property 画面_lbl開始日() As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Overrides ReadOnly Property 画面_lbl終了日() As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Overrides ReadOnly Property 画面_lblMsg() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property
    Overrides ReadOnly Property 画面_lbl単位数() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl単位数
        End Get
    End Property
    Overrides ReadOnly Property 画面_lbl事業所名称() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl事業所名称
        End Get
    End Property
    Overrides ReadOnly Property 画面_OK_ボタン() As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property
    Overrides ReadOnly Property 画面_Cancel_ボタン() As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property
    Overrides ReadOnly Property 画面_削除_ボタン() As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property
    Overrides ReadOnly Property 画面_ツールチップ() As System.Windows.Forms.ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property
    Overrides ReadOnly Property 画面_給付単位_１ヶ月() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio給付単位_１ヶ月
        End Get
    End Property
    Overrides ReadOnly Property 画面_給付単位_日割り() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio給付単位_日割り
        End Get
    End Property
    Overrides ReadOnly Property 画面_cmb日割_開始日() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb日割_開始日
        End Get
    End Property
    Overrides ReadOnly Property 画面_cmb日割_終了日() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb日割_終了日
        End Get
    End Property
    Overrides ReadOnly Property 画面_lbl日割_期間() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl日割り期間
        End Get
    End Property
    Overrides ReadOnly Property 画面_中山間地域事業所() As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.CheckBox3
        End Get
    End Property
    Overrides ReadOnly Property 画面_事業所提供地域() As System.Windows.Forms.Panel
        Get
            Return クライアントForm.Panel2
        End Get
    End Property
    Overrides ReadOnly Property 画面_中山間地域利用者() As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.CheckBox4
        End Get
    End Property
    Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton1
        End Get
    End Property
    Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton2
        End Get
    End Property
    Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property
    Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton4
        End Get
    End Property
    Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton5
        End Get
    End Property
    Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.rb処遇改善加算Ⅴ
        End Get
    End Property
    Overrides ReadOnly Property 画面_同一建物居住減算() As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.CheckBox5
        End Get
    End Property
    Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            Return CType(mData.スケジュールデータ, c月間スケジュール61_予防訪問介護)._週間データ用_曜日
        End Get
    End Property
    ''' <summary>
    ''' Builds a fresh schedule for the given times and office, copying every setting already held
    ''' in the current schedule. The care level comes from the start day: a start on the 7th reads
    ''' m要介護度リスト(7). The two addition arguments come from base-class properties.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本
        Dim newSkd_JigyousyoBetsu As c月間スケジュール61_予防訪問介護 = Nothing
        Dim iSm月間スケジュール61_予防訪問介護 = CType(mData.スケジュールデータ, c月間スケジュール61_予防訪問介護)
        Dim s要介護度 = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))
        newSkd_JigyousyoBetsu = New c月間スケジュール61_予防訪問介護(ToInt(iSm月間スケジュール61_予防訪問介護.サービス種類, False), 有効, iSm月間スケジュール61_予防訪問介護.更新キー, jjV2,
                                                                      mData.請求_利用者情報.公費リスト, s要介護度, サービス開始日時, サービス終了日時,
                                                                      iSm月間スケジュール61_予防訪問介護._s訪問介護費区分, iSm月間スケジュール61_予防訪問介護._s有無_初回加算,
                                                                      iSm月間スケジュール61_予防訪問介護.Is日割タイプ, iSm月間スケジュール61_予防訪問介護.日割_サービス開始日付, iSm月間スケジュール61_予防訪問介護.日割_サービス終了日付, iSm月間スケジュール61_予防訪問介護.日割_月間リスト, iSm月間スケジュール61_予防訪問介護.Is中山間地域_事業所加算, iSm月間スケジュール61_予防訪問介護.Is中山間地域_利用者加算, iSm月間スケジュール61_予防訪問介護._s有無_サービス提供責任者減算, iSm月間スケジュール61_予防訪問介護._s有無_生活機能向上連携加算,
                                                                      加算_介護職員処遇改善加算, 加算_同一建物居住減算)
        Return newSkd_JigyousyoBetsu
    End Function

    ''' <summary>
    ''' The controls are set up first, with weekly-only setup or a visible calendar. Initial display
    ''' then runs with mIs初期表示処理中 set, so no confirmation dialog appears while values are loaded.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        With クライアントForm
            InitContorols()
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then InitControls_週間() Else .dateカレンダー.Visible = True
        End With

        mIs初期表示処理中 = 有効
        初期表示処理()
        mIs初期表示処理中 = 無効
    End Sub
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As FirstCareV5.cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' The new/existing flag plays no part; the data is rejected only when the
    ''' treatment-improvement addition has not been chosen.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        If is介護職員処遇改善加算_算定値_未設定() Then Return 無効
        Return 有効
    End Function
#End Region
#Region "処理"
    ''' <summary>
    ''' errItems is replaced by a new empty list, and the result is Is有効 exactly as it was
    ''' initialized.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        _Assert(Not iキャッシュ_データ Is Nothing, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        Dim Is有効 = 有効
        Dim wk種別 As String = ""

        With CType(mData.スケジュールデータ, c月間スケジュール61_予防訪問介護)

        End With

        Return Is有効
    End Function

    '  【初期表示処理】
    '
    Public Sub 初期表示処理()

        With クライアントForm
            ' Only a monthly schedule takes the stored forced-monthly flag; a weekly one starts
            ' with it off.
            If データ_週間or月間 = en.吹き出し_週間or月間.月間 Then mIs強制で月単位の算定 = 請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_61_有無_強制月単位 Else mIs強制で月単位の算定 = 無効
            Dim sm = (CType(mData.スケジュールデータ, c月間スケジュール61_予防訪問介護))
            ' Because mIsScreen2Dataの処理中 is still set, the default-value routine only records the
            ' office's provider-structure default and returns early.
            If "" <> sm.FK_事業所 Then
                Dim cash事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(sm.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(cash事業所情報)
            End If
            ' Monthly is selected first. Its change event is ignored here because of the
            ' processing flag.
            .radio給付単位_１ヶ月.Checked = 有効
            ' The stored category looks like "(Ⅱ)", the form written by InvokeScreen2Data, so the
            ' character at position 2 ("Ⅱ") picks the radio button. Any other value leaves all
            ' three as they were.
            If "Ⅰ" = Mid(sm._s訪問介護費区分, 2, 1) Then .radio訪問介護費区分_1.Checked = 有効
            If "Ⅱ" = Mid(sm._s訪問介護費区分, 2, 1) Then .radio訪問介護費区分_2.Checked = 有効
            If "Ⅲ" = Mid(sm._s訪問介護費区分, 2, 1) Then .radio訪問介護費区分_3.Checked = 有効

            .chk初回加算.Checked = (check初回加算_初期表示(sm._s有無_初回加算, m初回加算事業所リスト, sm.FK_事業所))

            If "" <> sm.FK_事業所 Then Call s_set生活機能向上加算_デフォルト値()

            ' Checked only when ToInt of the stored value gives 2; InvokeScreen2Data stores "1.なし"
            ' or "2.あり".
            .CheckBox2.Checked = (2 = ToInt(sm._s有無_サービス提供責任者減算, False))

            Call 初期表示_共通(m提供票日付リスト)

            '提供票を設定 ※上で「ここで初めてInvokeする」とコメントされているのでここだと思うのですが、cmb日割_終了日の選択肢が生成されるタイミングにも呼ばれるので、入れてまいりました。
            mIsScreen2Dataの処理中 = 無効
            ' The processing flag was cleared just above, so this is the first call that actually
            ' rebuilds the schedule.
            Call InvokeScreen2Data() ''ここで初めてInvokeする
        End With
        m事業所リスト.RefreshJigyosyoList()

    End Sub
    ''' <summary>
    ''' Reads the form, writes the values into the shared schedule, then either shows the
    ''' month-midway public-expense error or rebuilds the schedule with its units. While the flag is
    ''' set it returns 有効 without doing anything; that also swallows the events raised when it
    ''' switches radio buttons itself.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean

        If mIsScreen2Dataの処理中 Then Return 有効
        mIsScreen2Dataの処理中 = 有効

        Call MyBase.InvokeScreen2Data()

        Dim P As String = ""
        Dim s訪問介護区分 As String
        Dim con_有無 As String = ""
        Dim Is日割 As Boolean
        Dim Ss日割_日付 As Integer
        Dim Ee日割_日付 As Integer
        Dim s加算_初回 As String = ""
        Dim sService種類 As String = ""

        Is日割 = 無効
        s訪問介護区分 = ""

        Ss日割_日付 = 0
        Ee日割_日付 = 0


        Dim sm = CType(mData.スケジュールデータ, c月間スケジュール61_予防訪問介護)

        Dim s有無_生活機能向上加算 As String
        Dim s有無_サービス提供責任者減算 As String
        s加算_初回 = "1.なし"
        s有無_生活機能向上加算 = "1.なし"
        s有無_サービス提供責任者減算 = "1.なし"

        With クライアントForm
            .btnOK.Enabled = 無効
            ' If the insurance shows a mid-month change, a user who clicked Monthly is asked
            ' whether to force monthly billing. Answering No switches to daily. Answering Yes, or
            ' any monthly selection not made by that click, sets the forced flag in monthly mode.
            If .radio給付単位_１ヶ月.Checked Then
                Is日割 = 無効
                ''日割りの時だけ、強制月単位を強制解除した
                If 請求_利用者情報.保険証情報.Is月途中_予防_予防 Then
                    If クライアントForm.radio給付単位_１ヶ月.Focused AndAlso Not mIs初期表示処理中 AndAlso MsgBox("強制で「月単位」算定しますか？", vbYesNo Or vbInformation) = vbNo Then  'マウスでクリックしたときに答えさせる
                        .radio給付単位_日割り.Checked = 有効
                        Is日割 = 有効
                    Else
                        If データ_週間or月間 = en.吹き出し_週間or月間.月間 Then mIs強制で月単位の算定 = 有効
                    End If
                End If
            End If
            If .radio給付単位_日割り.Checked Then
                Is日割 = 有効
                Ss日割_日付 = .cmb日割_開始日.SelectedIndex
                Ee日割_日付 = .cmb日割_終了日.SelectedIndex
                mIs強制で月単位の算定 = 無効
            End If
            If .radio訪問介護費区分_1.Checked Then s訪問介護区分 = "(Ⅰ)"
            If .radio訪問介護費区分_2.Checked Then s訪問介護区分 = "(Ⅱ)"
            If .radio訪問介護費区分_3.Checked Then s訪問介護区分 = "(Ⅲ)"

            If .chk初回加算.Checked Then s加算_初回 = "2.あり"

            If .CheckBox1.Checked Then s有無_生活機能向上加算 = "2.あり"
            If .CheckBox2.Checked Then s有無_サービス提供責任者減算 = "2.あり"


            If DateJpModule.IsDate(.time開始時間.Text) Then P = 画面_text開始時間.Text
            If DateJpModule.IsDate(.time終了時間.Text) Then con_有無 = 画面_text終了時間.Text

        End With
        sm._s訪問介護費区分 = s訪問介護区分
        sm.Is日割タイプ = Is日割

        sm.日割_サービス開始日付 = Ss日割_日付
        sm.日割_サービス終了日付 = Ee日割_日付
        ' Worked example: start index 3 and end index 10 give 10-3=7, and the start day is counted
        ' too, giving 8. A start index of 0 means no period, so no day is added.
        sm.日割_日数 = Ee日割_日付 - Ss日割_日付
        If Ss日割_日付 > 0 Then '開始日付０が通所系では期間無効な意味である。
            sm.日割_日数 += 1   '通所系は開始を含むので１多くする
        End If

        sm._s有無_初回加算 = s加算_初回
        sm._s有無_サービス提供責任者減算 = s有無_サービス提供責任者減算
        sm._s有無_生活機能向上連携加算 = s有無_生活機能向上加算

        sm.サービスコード = sService種類

        Dim sErrMsg = ""
        ' When public expense changes mid-month for a monthly-type service, the message is shown
        ' and the units are cleared. In that case the schedule object keeps the values just
        ' written but is not rebuilt.
        If Not c吹き出し_画面_共通.f_Check公費月途中と月額サービス(請求_利用者情報, sm.Is日割タイプ, mData.スケジュールデータ.intサービス種類, "", False) Then
            sErrMsg = c吹き出し_画面_共通.f_Show公費が月途中と月額サービス_メッセージ(請求_利用者情報)
        End If
        If sErrMsg <> "" Then
            sm.ErrMsg = sErrMsg
            With クライアントForm
                .lblMsg.Text = sErrMsg
                .lbl単位数.Text = ""
                .picタイトル.Refresh()
            End With
        Else
            ' Replaces the shared schedule with the rebuilt one, so later reads of mData.スケジュールデータ
            ' see the new object.
            mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
        End If

        mIsScreen2Dataの処理中 = 無効
        Return 有効
    End Function
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        ' Recorded before the guard so that initial display, which calls this with the flag set,
        ' still captures the office default.
        mサービス提供責任者２級減算_デフォルト値 = jjV2.詳細_介護予防訪問介護_サービス提供責任者体制
        If mIsScreen2Dataの処理中 Then Exit Sub

        With クライアントForm
            Dim sKey As c月間スケジュール61_予防訪問介護
            sKey = CType(mData.スケジュールデータ, c月間スケジュール61_予防訪問介護)

            ' The first-visit box is re-evaluated against the list of offices eligible for that
            ' addition whenever the office changes.
            .chk初回加算.Checked = (check初回加算_事業所変更時(.chk初回加算.Checked, m初回加算事業所リスト, sKey.FK_事業所))

            '自社に「サービス提供責任者 体制」を設定できるけど、吹き出しで設定できない仕様
            '画面の「算定値_サービス提供責任者２級減算」Enableを無効にする。
            Dim is_画面_設定しない = 有効
            ' The provider-reduction box can be edited only when the debug setting for disabling
            ' the office structure in the balloon is off.
            If Not PropIni.IsDebug_吹き出しで自社の事業所体制を無効にする Then
                is_画面_設定しない = 無効
            End If
            If is_画面_設定しない = 有効 Then
                .CheckBox2.Enabled = 無効
            Else
                .CheckBox2.Enabled = 有効
            End If
            .CheckBox2.Checked = (2 = ToInt(mサービス提供責任者２級減算_デフォルト値, False))

            ' The default is applied only while the box is unchecked, so a box the user already
            ' ticked is not cleared by this call.
            If Not クライアントForm.CheckBox1.Checked Then Call s_set生活機能向上加算_デフォルト値()

        End With
    End Sub
#End Region
#Region "Change Event"
    ''' <summary>
    ''' Handles the monthly/daily radios and CheckBox2. Switching a radio raises two events, and the
    ''' one for the button being unchecked is dropped. CheckBox2 is not a RadioButton, so both of
    ''' its states come through. A warning is shown only when an office is set and the new state
    ''' differs from that office's default (2 or 1). The schedule is then recomputed and the office
    ''' list refreshed.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton = 有効 AndAlso CType(sender, RadioButton).Checked = 無効 Then Exit Sub

        If mIsScreen2Dataの処理中 Then Exit Sub

        With クライアントForm
            If sender.Equals(.CheckBox2) AndAlso
            .CheckBox2.Checked = 無効 AndAlso
            ToInt(mサービス提供責任者２級減算_デフォルト値, False) = 2 Then
                If mData.スケジュールデータ.FK_事業所 <> "" Then
                    ShowMsg("事業所情報の「サービス提供責任者体制(2.あり)」と異なる値を設定しました", vbOKOnly)
                End If

            End If
            If sender.Equals(.CheckBox2) AndAlso
            .CheckBox2.Checked = 有効 AndAlso
            1 = ToInt(mサービス提供責任者２級減算_デフォルト値, False) Then
                If mData.スケジュールデータ.FK_事業所 <> "" Then
                    ShowMsg("事業所情報の「サービス提供責任者体制(1.なし)」と異なる値を設定しました", vbOKOnly)
                End If

            End If

        End With

        Call InvokeScreen2Data()
        Call m事業所リスト.RefreshJigyosyoList()

    End Sub
    ''' <summary>
    ''' The remaining inputs only need a recompute, with no warnings.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mIsScreen2Dataの処理中 Then Exit Sub
        Call InvokeScreen2Data()
    End Sub
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.radio給付単位_１ヶ月.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio給付単位_日割り.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio訪問介護費区分_1.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio訪問介護費区分_2.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio訪問介護費区分_3.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk初回加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.CheckBox1.CheckedChanged, AddressOf クライアントForm_Value_Changed
        ' CheckBox2 goes to the radio handler so that a change differing from the office default
        ' produces its warning.
        AddHandler クライアントForm.CheckBox2.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
    End Sub
    ''' <summary>
    ''' The base class handles the time text first. A recompute follows unless one is already in
    ''' progress.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 = 有効 Then Exit Sub
        InvokeScreen2Data()
    End Sub
    ''' <summary>
    ''' The base class records the clicked date before the schedule is recomputed from the new day
    ''' selection.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As Date, ByVal dayList As Boolean())

        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        sender.Focus()
        If mIsScreen2Dataの処理中 Then Exit Sub
        Call InvokeScreen2Data()
    End Sub
    ''' <summary>
    ''' The default for the function-improvement addition comes from the weekly or the monthly
    ''' schedule list to match the balloon's mode, and is applied to CheckBox1 for the current
    ''' office.
    ''' </summary>
    Private Sub s_set生活機能向上加算_デフォルト値()
        Dim sKey As c月間スケジュール61_予防訪問介護
        sKey = CType(mData.スケジュールデータ, c月間スケジュール61_予防訪問介護)
        With クライアントForm
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                mData.s_Set月単位加算のデフォルト値_週間スケジュールリストから(sKey.FK_事業所, c吹き出し_データ_共通.en加算_定義名.種類61_生活機能向上加算,
                                                      .CheckBox1, Nothing, Nothing, Nothing, Integer.MinValue)
            Else
                mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(sKey.FK_事業所, c吹き出し_データ_共通.en加算_定義名.種類61_生活機能向上加算,
                                                      .CheckBox1, Nothing, Nothing, Nothing, Integer.MinValue)
            End If
        End With

    End Sub
    ''' <summary>
    ''' The forced-monthly choice is saved to the user's month data only for monthly balloons, so
    ''' the next monthly edit starts from it.
    ''' </summary>
    Public Overrides Sub btnOK_Click_Extra()
        '月途中予防に関する内部データを設定する
        If データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
            請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_61_有無_強制月単位 = mIs強制で月単位の算定
        End If
    End Sub
#End Region

End Class
