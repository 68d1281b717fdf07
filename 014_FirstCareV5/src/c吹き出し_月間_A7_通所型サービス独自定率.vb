' Runs the edit bubble for one monthly (or weekly) schedule entry of a 総合事業 service whose type
' code starts with A7 or A8, and writes the user's choices back into the schedule data. The
' constructor creates the form, registers it in Run, wires every event handler and builds mData,
' while mIsScreen2Dataの処理中 starts True so that events raised during setup do nothing.
' クライアントForm_Myプログラム開始 then calls 初期表示処理, which loads the service-code list, restores the stored
' selection, clears the flag and makes the first InvokeScreen2Data call. After that, every control
' change funnels into InvokeScreen2Data, which copies the form into the schedule, checks 介護度
' against the service master and looks for time overlaps, then either shows an error or rebuilds
' the schedule with its units. IsDataOK reads the two warning flags that the latest
' InvokeScreen2Data run left behind.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms
Imports FCLib
Imports System.Collections

Public Class c吹き出し_月間_A7_通所型サービス独自定率
    Inherits c吹き出し_画面_共通

    ''' <summary>
    ''' Created in the constructor, and every 画面_ property returns one of its controls;
    ''' クライアントForm_Nothing sets it back to Nothing.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_A3A4A6A7_総合事業独自定率定額

    Public mData As c吹き出し_データ_共通

    ''' <summary>
    ''' Indexed by day of month 1..31, so element 0 is never used; Createサービス種類別スケジュール looks up the
    ''' entry for the day on which the new schedule starts.
    ''' </summary>
    Private m要介護度リスト(31) As String
    ''' <summary>
    ''' Given 32 elements (0..31) in the constructor; it holds the provided day list only when one
    ''' was passed in, otherwise every day stays False, and it is handed to 初期表示_共通.
    ''' </summary>
    Private m提供票日付リスト() As Boolean


    ''' <summary>
    ''' 何もしないフラグ
    ''' </summary>
    ''' <remarks></remarks>
    Private mIsScreen2Dataの処理中 As Boolean = True

    ''' <summary>
    ''' ｻｰﾋﾞｽｺｰﾄﾞ一覧
    ''' </summary>
    ''' <remarks></remarks>
    Private サービスコードlist As IEnumerable(Of cデータ_登録情報_総合事業サービスコード)

    ''' <summary>
    ''' 新規データ時、true
    ''' </summary>
    ''' <remarks></remarks>
    Dim mIs新規吹き出し As Boolean

    ''' <summary>
    ''' First two characters of the schedule's サービス種類. It filters the service-code list and chooses
    ''' between the A7 and A8 defaults in クライアントForm_事業所選択後のデフォルト値を設定.
    ''' </summary>
    Protected mサービス種類 As String = ""

    ''' <summary>
    ''' Both flags are reset to False at the start of every InvokeScreen2Data run and set again
    ''' there; IsDataOK turns them into Yes/No confirmations.
    ''' </summary>
    Private Is公費月途中And月額サービス As Boolean = False
    Private Is介護度変更月途中And月額サービス As Boolean = False

    ''' <summary>
    ''' Steps are ordered: the form must exist and its handlers must be wired before mData is built
    ''' from the base control list. Handlers fired during the rest of setup are absorbed by
    ''' mIsScreen2Dataの処理中.
    ''' </summary>
    Public Sub New(ByRef iスケジュールデータ As c月間スケジュールA3A4A7A8_総合事業独自定率定額, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean, i中山間地域利用者リスト As List(Of String), iスケジュール内全事業所リスト As List(Of String), ByVal is新規吹き出し As Boolean)
        Dim i As Integer

        mIs新規吹き出し = is新規吹き出し

        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        mサービス種類 = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_A3A4A6A7_総合事業独自定率定額
        ' Keeps the form previously registered in Run before this bubble's form replaces it.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm '上書き
        AddHandler_Sub()

        ' Built from the base class control list, the user info and the schedule data, which it
        ' then carries as mData.スケジュールデータ for the other methods.
        mData = New c吹き出し_データ_共通(MyBase.CreateControlList, riyosyaInf, iスケジュールデータ, Nothing)

        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト

        ' Shared with the 通所介護 bubble. This class reads the record arrays and flags passed here
        ' later: m記録_〆 blocks calendar clicks, and mIs記録による日付Disable locks the time controls in
        ' 初期表示処理.
        c吹き出し_月間_15_通所介護.s_Check通所系_記録関連(riyosyaInf, _
           i提供票_日付リスト, _
           iスケジュールデータ.サービス種類, iスケジュールデータ.サービス開始_日時, _
           m記録_〆, mIs記録による日付Disable, _
           m記録_入浴介助加算, mIs記録による入浴介助加算Disable, _
           m記録_機能訓練加算, mIs記録による機能訓練加算Disable _
                                    , クライアントForm.dateカレンダー
                                    )

        ' When a day list is supplied, days 1..31 are copied and the calendar is disabled, so the
        ' days come from that list rather than from clicks.
        ReDim m提供票日付リスト(31)
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = False
            For i = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next
        End If

        ' Copies the per-day 要介護度 for days 1..31, so the list passed in must have indexes up to
        ' 31.
        For i = 1 To 31
            m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next

        '----------------------------------------
        If "H" = Mid(riyosyaInf.保険証情報.被保険者番号, 1, 1) Then
            クライアントForm.lbl利用者負担割合.Text = "0割"
        Else
            ' The burden share is (100 - 制限給付率) / 10 rounded by CInt. For example 90 gives 1割 and
            ' 70 gives 3割, while 85 gives 1.5, which CInt rounds to even, giving 2割. Insured
            ' numbers starting with "H" always show 0割.
            Dim i保険負担 As Integer = CInt((100 - riyosyaInf.保険証情報.制限給付率) / 10)
            クライアントForm.lbl利用者負担割合.Text = i保険負担.ToString & "割"
            If riyosyaInf.保険証情報.Is償還払い Then
                クライアントForm.lbl利用者負担割合.Text &= "：償還払い"
            End If
        End If


        ' The 給付率 filter is shown only for 独自定率 types, with "すべて" (key "") at index 0 followed by
        ' 90 to 60. Setting SelectedIndex here already fires クライアントForm_絞込給付率_SelectedChanged, but
        ' サービスコードlist is still Nothing and the flag is still True, so nothing gets rebuilt or
        ' recalculated.
        If c請求_基本.is総合事業_独自定率サービス(mData.スケジュールデータ.サービス種類) Then
            クライアントForm.Grp絞り込み.Visible = True
            クライアントForm.Grp絞り込み.Enabled = True

            クライアントForm.cmb絞込_給付率.Items.AddRange(New Object() {New cComboData(("すべて"), ""), _
                                                           New cComboData(("90%"), "90"), _
                                                           New cComboData(("80%"), "80"), _
                                                           New cComboData(("70%"), "70"), _
                                                           New cComboData(("60%"), "60")})

            クライアントForm.cmb絞込_給付率.SelectedIndex = 0
            クライアントForm.check絞込_給付率.Checked = True

            ' Set only in this branch, and 初期表示処理 reads mRiyosyaInf only under the same
            ' is総合事業_独自定率サービス condition.
            mRiyosyaInf = riyosyaInf
        Else
            クライアントForm.Grp絞り込み.Visible = False
            クライアントForm.Grp絞り込み.Enabled = False
        End If

    End Sub

#Region "クライアントForm用プロパティ"

    ''' <summary>
    ''' The 画面_ properties hand the form's controls to the base class so its shared logic can work
    ''' on this form.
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
    ''' The base class receives Nothing for both the start-day and the end-day panel from this form.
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

    Public Overrides ReadOnly Property 画面_lblMsg() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property


    Public Overrides ReadOnly Property 画面_lbl単位数() As System.Windows.Forms.Label
        Get
            ' Returns a new Label that is not placed on the form, so each call yields a different
            ' instance.
            Return New Label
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


    Public Overrides ReadOnly Property 画面_事業所提供地域() As System.Windows.Forms.Panel
        Get
            Return Me.クライアントForm.Panel7
        End Get
    End Property

#End Region

#Region "MustOverride"
    ''' <summary>
    ''' 月間のみ。週間データ用_曜日を返す。
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            ' Casts the schedule to the A3/A4/A7/A8 schedule type, so any other schedule type
            ' throws InvalidCastException here.
            Return CType(mData.スケジュールデータ, c月間スケジュールA3A4A7A8_総合事業独自定率定額)._週間データ用_曜日
        End Get
    End Property

    ''' <summary>
    ''' Copies the current schedule's fields into a new schedule for the given start and end. The
    ''' 要介護度 is taken from the day of the start date; a start on the 15th uses m要介護度リスト(15).
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim iScheduleA7 As c月間スケジュールA3A4A7A8_総合事業独自定率定額 = Nothing
        Dim i要介護度 As String
        With CType(mData.スケジュールデータ, c月間スケジュールA3A4A7A8_総合事業独自定率定額)
            i要介護度 = m要介護度リスト(fc.d日付関係.日付D_Int(サービス開始日時))
            iScheduleA7 = New c月間スケジュールA3A4A7A8_総合事業独自定率定額(
                                  .サービス種類, _
                                  .サービスコード, _
                                  .サービス名称, _
                                  True, _
                                  .更新キー, _
                                  jjV2, _
                                  mData.請求_利用者情報.公費リスト, _
                                  i要介護度, _
                                  サービス開始日時, サービス終了日時, _
                                  .Is日割タイプ, .日割_サービス開始日付, .日割_サービス終了日付, .日割_月間リスト, _
                                  .Is中山間地域_利用者加算, _
                                  ._対象_総合事業_加算行_算定コード_適用開始年月_リスト, _
                                  ._対象_総合事業_保険者番号, _
                                  ._対象_総合事業_適用開始年月, _
                                PropRes.Selected利用者)

        End With
        Return iScheduleA7
    End Function
    ''' <summary>
    ''' Initialises the controls, sets up weekly mode or shows the calendar for monthly mode, and
    ''' only then runs 初期表示処理, which relies on those controls existing.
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
        初期表示処理()

    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' isNew is not consulted. The 公費 confirmation is asked first and the 介護度 one second, and
    ''' answering No to either returns False.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        If Is公費月途中And月額サービス Then
            Dim i登録 As MsgBoxResult = MsgBox("公費が月途中開始または終了の月に、算定単位「１月につき」のサービスを算定しています。" & Environment.NewLine _
                    & "このまま登録しますか？", MsgBoxStyle.YesNo, Nothing)

            If MsgBoxResult.No = i登録 Then
                Return False
            End If

        End If

        If Is介護度変更月途中And月額サービス Then
            Dim i登録 As MsgBoxResult = MsgBox("介護度が変わる月に、算定単位「１月につき」のサービスを算定しています。" & Environment.NewLine _
                    & "このまま登録しますか？", MsgBoxStyle.YesNo, Nothing)

            If MsgBoxResult.No = i登録 Then
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' After the assertion it replaces errItems with a new empty list and returns True.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        Call fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)
        Dim iRet As Boolean = True

        Dim errMsg As String = ""

        With CType(mData.スケジュールデータ, c月間スケジュールA3A4A7A8_総合事業独自定率定額)

        End With

        Return iRet

    End Function

#End Region

    ''' <summary>
    ''' Order matters here: the code list and combo items must be filled before set基本報酬select
    ''' restores the selection, and the flag is cleared only after all controls are set so that the
    ''' single InvokeScreen2Data call sees a complete form.
    ''' </summary>
    Public Sub 初期表示処理()
        With クライアントForm
            With CType(mData.スケジュールデータ, c月間スケジュールA3A4A7A8_総合事業独自定率定額)
                set保険者情報(mData.スケジュールデータ, mサービス種類, mData.請求_利用者情報.請求年月_月初, クライアントForm.lbl証記載保険者, クライアントForm.lbl事業所所在地保険者, クライアントForm.grp事業所所在地保険者)

                サービスコード表示()

                ' When the stored start is a null date, the selected target date is used as the
                ' base for both 日割 combos.
                Dim iサービス開始日時 = (スケジュール_請求_基本.サービス開始_日時)
                If mAdo.isNullDate(DateJp.CDate(fc.d日付関係.西暦YMD(iサービス開始日時))) Then
                    iサービス開始日時 = mFirstCare_共通情報.Selected対象年月日
                End If
                Call InitCombo日割(クライアントForm.cmb日割_開始日, iサービス開始日時)
                Call InitCombo日割(クライアントForm.cmb日割_終了日, iサービス開始日時)

                ' If the schedule already names a 事業所, its cached defaults are applied. Otherwise
                ' the three unit radios are set up with Date.MinValue times and empty current
                ' times.
                If "" <> .FK_事業所 Then
                    Dim jjV2 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_事業所)
                    クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
                Else
                    Call c吹き出し_月間_16_通所リハ.Set単位別提供時間(クライアントForm.radio単位1_提供時間, クライアントForm.radio単位2_提供時間, クライアントForm.radio単位3_提供時間, Date.MinValue, Date.MinValue, Date.MinValue, Date.MinValue, Date.MinValue, Date.MinValue, .サービス種類, "", "")
                End If


                ' Selects the combo entry whose code and 適用開始年月 match the stored ones; the
                ' selection is left as is when nothing matches.
                Call set基本報酬select(.サービスコード, ._対象_総合事業_適用開始年月)

                ' Looks up the master record for the stored code, insurer and 適用開始年月; it may be
                ' Nothing, and the checks below allow for that.
                Dim iサービスマスタ = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(
                                CType(mData.スケジュールデータ, c月間スケジュールA3A4A7A8_総合事業独自定率定額)._対象_総合事業_保険者番号,
                                CType(mData.スケジュールデータ, c月間スケジュールA3A4A7A8_総合事業独自定率定額)._対象_総合事業_適用開始年月,
                                    Mid(CType(mData.スケジュールデータ, c月間スケジュールA3A4A7A8_総合事業独自定率定額).サービス種類, 1, 2), CType(mData.スケジュールデータ, c月間スケジュールA3A4A7A8_総合事業独自定率定額).サービスコード)

                ' Presets the 給付率 filter. A user 制限給付率 of 90, 80, 70 or 60 is used only when the
                ' stored service has no master or has the same rate; for other rates only "H"
                ' insured numbers get 90. For example, rate 80 with a stored master at 90 leaves
                ' the filter at すべて.
                If c請求_基本.is総合事業_独自定率サービス(mData.スケジュールデータ.サービス種類) Then
                    Select Case mRiyosyaInf.保険証情報.制限給付率
                        Case 90, 80, 70, 60
                            If iサービスマスタ Is Nothing OrElse iサービスマスタ.給付率 = mRiyosyaInf.保険証情報.制限給付率 Then
                                Call set絞り込み給付率(mRiyosyaInf.保険証情報.制限給付率)
                            End If
                        Case Else
                            If "H" = Mid(mRiyosyaInf.保険証情報.被保険者番号, 1, 1) Then
                                If iサービスマスタ Is Nothing OrElse iサービスマスタ.給付率 = 90 Then
                                    Call set絞り込み給付率(90)
                                End If
                            End If
                    End Select
                End If
                ' 算定単位 2 marks a 日割 service, so the panel is enabled and the stored indexes are
                ' restored. An end index at or beyond the item count is clamped to the last item;
                ' a stored 31 with 31 items becomes index 30.
                If iサービスマスタ IsNot Nothing AndAlso 2 = fc.ToInt(iサービスマスタ.算定単位, False) Then
                    クライアントForm.pnl日割.Enabled = True
                    クライアントForm.cmb日割_開始日.SelectedIndex = mAdo.Null2Int(.日割_サービス開始日付)
                    If mAdo.Null2Int(.日割_サービス終了日付) < クライアントForm.cmb日割_終了日.Items.Count Then
                        クライアントForm.cmb日割_終了日.SelectedIndex = mAdo.Null2Int(.日割_サービス終了日付)
                    Else
                        クライアントForm.cmb日割_終了日.SelectedIndex = クライアントForm.cmb日割_終了日.Items.Count - 1
                    End If
                Else
                    クライアントForm.pnl日割.Enabled = False
                End If

                クライアントForm.time開始時間.Enabled = Not mIs記録による日付Disable
                クライアントForm.time終了時間.Enabled = Not mIs記録による日付Disable
                クライアントForm.pnl時間単位.Enabled = Not mIs記録による日付Disable

            End With

            ' Runs before the flag is cleared, so any events it causes don't trigger a
            ' recalculation.
            Call 初期表示_共通(m提供票日付リスト)

            mIsScreen2Dataの処理中 = False


            ' The first real recalculation, which also writes the restored selection back into the
            ' schedule.
            InvokeScreen2Data()

            ' Wheel scrolling on the service combo is swallowed by cmb本体サービス_MouseWheel, so the
            ' selection can't change that way.
            AddHandler .cmb本体サービス.MouseWheel, AddressOf cmb本体サービス_MouseWheel

            ' Applies the current filter to the 加算 list as well, using the value 初期表示処理 may have
            ' preset above.
            If c請求_基本.is総合事業_独自定率サービス(mData.スケジュールデータ.サービス種類) Then
                .My総合事業サービスList.給付率絞り込み(get絞り込み給付率, クライアントForm.check絞込_給付率.Checked)
            End If

        End With

        '20180301
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    Private Sub cmb本体サービス_MouseWheel(sender As Object, e As MouseEventArgs)
        '2018/1/19
        '何も処理させない
        With CType(e, HandledMouseEventArgs)
            ' Marking the HandledMouseEventArgs as handled stops the ComboBox's default wheel
            ' handling; the cast relies on WinForms passing that type for MouseWheel.
            .Handled = True
        End With
    End Sub

    ''' <summary>
    ''' Each combo key is a 4-character item code followed by a 6-character yyyyMM, as built in
    ''' set基本報酬ComboBoxItemデータ. For example, key code "0001" with "201804" matches when サービスコード is
    ''' "0001" and 日付 is 2018/04/01. The first match is selected; an empty code changes nothing.
    ''' </summary>
    Protected Overridable Sub set基本報酬select(ByVal サービスコード As String, ByVal 日付 As Date)
        Dim i As Integer
        Dim iMaster日付 As Date
        Dim iサービスコード As String
        Dim i日付 As String
        With クライアントForm
            If "" <> サービスコード Then
                For i = 0 To クライアントForm.cmb本体サービス.Items.Count - 1
                    iサービスコード = Mid(CType(クライアントForm.cmb本体サービス.Items(i), cComboData).内部キー, 1, 4)
                    i日付 = Mid(CType(クライアントForm.cmb本体サービス.Items(i), cComboData).内部キー, 5, 6)
                    iMaster日付 = DateJp.CDate(Mid(i日付, 1, 4) & "/" & Mid(i日付, 5, 2) & "/01")

                    If サービスコード = iサービスコード AndAlso 日付 = iMaster日付 Then
                        クライアントForm.cmb本体サービス.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If
        End With

    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean
        Dim i As Integer

        ' Re-entry guard: a call made while the flag is set returns True at once without doing any
        ' work.
        If mIsScreen2Dataの処理中 Then
            Return True
        Else
            mIsScreen2Dataの処理中 = True
        End If

        ' The base class updates its shared state first; the code below reads 請求_利用者情報 and the
        ' schedule afterwards.
        Call MyBase.InvokeScreen2Data()

        ' Cleared here so that a change away from a monthly service drops a warning left by an
        ' earlier run.
        Is公費月途中And月額サービス = False
        Is介護度変更月途中And月額サービス = False

        ' True when any of the six mid-month 介護度 transitions is flagged on the insurance card.
        Dim is介護度変更月途中 As Boolean = 請求_利用者情報.保険証情報.Is月途中_居宅_居宅 OrElse _
            請求_利用者情報.保険証情報.Is月途中_居宅_予防 OrElse _
            請求_利用者情報.保険証情報.Is月途中_予防_居宅 OrElse _
            請求_利用者情報.保険証情報.Is月途中_予防_予防 OrElse _
            請求_利用者情報.保険証情報.Is月途中_事業_予防 OrElse _
            請求_利用者情報.保険証情報.Is月途中_事業_居宅

        Dim iエラーメッセージ As String = ""
        Dim iサービスコード As String = ""
        Dim i提供市町村 As String
        Dim iビジネスロジック加算 As Boolean = False
        Dim i開始日割り As String = ""
        Dim i終了日割り As String = ""
        Dim i選択オプション As String = ""
        Dim i選択算定単位 As Integer = Integer.MinValue
        Dim i選択開始日割り As Integer = 0
        Dim i選択終了日割り As Integer = 0
        Dim iSelectサービス種類 As String = ""
        Dim i加算コードList As String
        Dim i選択サービス項目コード As String = ""
        Dim i選択適用開始年月 As String = ""

        Dim iキャッシュ_サービス事業所 As cCashJigyosyo = Nothing

        Dim isサービスA6種類 As Boolean

        Dim iSelectサービス As cデータ_登録情報_総合事業サービスコード = Nothing

        With CType(mData.スケジュールデータ, c月間スケジュールA3A4A7A8_総合事業独自定率定額)
            With クライアントForm

                ' Disabled at the start; this method does not enable it again itself.
                .btnOK.Enabled = False

                '---------------------------------------------------------------------------------
                'オプション算定：総合事業の加算算定
                'SetData() 返り値からiサービスデータ.オプションタイプ に代入
                'これを使って公費優先順位を決定する。
                i加算コードList = クライアントForm.My総合事業サービスList.get算定オプションコード()
                '---------------------------------------------------------------------------------

                If Microsoft.VisualBasic.IsDate(.time開始時間.Text) Then
                    ' Times are captured only when the text parses as a date.
                    i開始日割り = 画面_text開始時間.Text
                End If
                If Microsoft.VisualBasic.IsDate(.time終了時間.Text) Then
                    i終了日割り = 画面_text終了時間.Text
                End If

                ' The selected key is split into code and yyyyMM and must match exactly one entry
                ' of サービスコードlist. Zero or several matches leave the name empty and the 日割 panel
                ' disabled.
                If .cmb本体サービス.SelectedItem IsNot Nothing Then
                    i選択サービス項目コード = Mid(CType(.cmb本体サービス.SelectedItem, cComboData).内部キー, 1, 4)
                    i選択適用開始年月 = Mid(CType(.cmb本体サービス.SelectedItem, cComboData).内部キー, 5, 6)

                    Dim iサービスマスタs = サービスコードlist.Where(Function(a) a.サービス項目コード = i選択サービス項目コード AndAlso _
               a.適用開始年月 = i選択適用開始年月).ToList
                    If iサービスマスタs IsNot Nothing AndAlso iサービスマスタs.Count = 1 Then
                        iSelectサービス = iサービスマスタs(0)
                        iサービスコード = iサービスマスタs(0).サービス名称

                        .lbl選択中_開始年月.Text = "適用開始年月：" & iサービスマスタs(0).適用開始年月_表示
                        .lbl選択中_終了年月.Text = "適用終了年月：" & iサービスマスタs(0).適用終了年月_表示
                        .lbl選択中_算定単位.Text = "算定単位：" & iサービスマスタs(0).算定単位_表示
                        .lbl選択中_制限日数回数.Text = "制限日数・回数：" & iサービスマスタs(0).制限日数_回数_表示
                        .lbl選択中_算定回数制限期間.Text = "算定回数制限期間：" & iサービスマスタs(0).算定回数制限期間_表示


                        ' An empty display value is shown as "×".
                        .lbl支給限度額対象.Text = "支給限度額対象：" & IIf("" = iサービスマスタs(0).支給限度額対象区分_表示, "×", iサービスマスタs(0).支給限度額対象区分_表示).ToString
                        'iサービスマスタの値設定
                        .lbl事業対象者実施区分.Text = "事業対象者実施区分：" & IIf("" = iサービスマスタs(0).事業対象者実施区分_表示, "×", iサービスマスタs(0).事業対象者実施区分_表示).ToString
                        .lbl要支援１実施区分.Text = "要支援１実施区分：" & IIf("" = iサービスマスタs(0).要支援１受給者実施区分_表示, "×", iサービスマスタs(0).要支援１受給者実施区分_表示).ToString
                        .lbl要支援２実施区分.Text = "要支援２実施区分：" & IIf("" = iサービスマスタs(0).要支援２受給者実施区分_表示, "×", iサービスマスタs(0).要支援２受給者実施区分_表示).ToString


                        '------------------------------------------
                        '11.05.05 日割り表示
                        '2012 日中活動サービス


                        i選択算定単位 = fc.ToInt(iサービスマスタs(0).算定単位, False)
                        ' 算定単位 2 is the 日割 case. isデフォルト日割 is True when 制限日数_回数 is unset
                        ' (Integer.MinValue), 0 or 31, and False for any other limit such as 8.
                        If 2 = fc.ToInt(iサービスマスタs(0).算定単位, False) Then
                            'データが日割り算定
                            .pnl日割.Enabled = True
                            iビジネスロジック加算 = True
                            i選択開始日割り = .cmb日割_開始日.SelectedIndex
                            i選択終了日割り = .cmb日割_終了日.SelectedIndex

                            If iサービスマスタs(0).制限日数_回数 = Integer.MinValue OrElse _
                                iサービスマスタs(0).制限日数_回数 = 0 OrElse iサービスマスタs(0).制限日数_回数 = 31 Then
                                クライアントForm.My総合事業サービスList.isデフォルト日割 = True
                            Else
                                クライアントForm.My総合事業サービスList.isデフォルト日割 = False
                            End If

                        Else
                            ' A 算定単位 3 service in a month where 介護度 changes sets the warning that
                            ' IsDataOK later asks about.
                            If is介護度変更月途中 AndAlso 3 = fc.ToInt(iサービスマスタs(0).算定単位, False) Then
                                Is介護度変更月途中And月額サービス = True
                            End If

                            .pnl日割.Enabled = False
                            クライアントForm.My総合事業サービスList.isデフォルト日割 = False
                        End If
                    Else
                        .pnl日割.Enabled = False
                    End If
                Else
                    ' With nothing selected, the master labels return to their bare prefixes.
                    .pnl日割.Enabled = False

                    Call Clear基本報酬ラベル()

                End If

            End With

            ' iサービスコード holds the service name here, so サービス名称 receives the name and サービスコード the
            ' 4-character code, which is empty when nothing is selected.
            .サービスコード = i選択サービス項目コード
            .サービス名称 = iサービスコード

            ' The 加算 codes come from the form's list as one "/"-separated string, which
            ' Check総合事業独自定率定額_介護度AndSetエラーメッセージ splits again.
            ._対象_総合事業_加算行_算定コード_適用開始年月_リスト = i加算コードList

            ' "201804" becomes 2018/04/01; with no selection the previous 適用開始年月 is kept.
            If i選択適用開始年月 <> "" Then
                ._対象_総合事業_適用開始年月 = DateJp.CDate(Mid(i選択適用開始年月, 1, 4) & "/" & Mid(i選択適用開始年月, 5, 2) & "/" & "01")
            End If

            ' The day count is end index minus start index, plus 1 when the start index is above
            ' 0. Start 5 and end 10 give 6 days; start 0 and end 10 give 10.
            .Is日割タイプ = iビジネスロジック加算
            .日割_サービス開始日付 = i選択開始日割り
            .日割_サービス終了日付 = i選択終了日割り
            .日割_日数 = i選択終了日割り - i選択開始日割り
            If i選択開始日割り > 0 Then
                .日割_日数 += 1
            End If


            ' The 介護度 check runs first, and the overlap check runs only when it leaves the message
            ' empty.
            Dim msgCheck As String = ""
            Call Check総合事業独自定率定額_介護度AndSetエラーメッセージ(msgCheck)

            If i選択算定単位 = 3 Then
                ' The 公費 warning applies only to 算定単位 3; it is set when the shared check returns
                ' False.
                If Not c吹き出し_画面_共通.f_Check公費月途中と月額サービス(Me.請求_利用者情報, .Is日割タイプ, Mid(mData.スケジュールデータ.サービス種類, 1, 2), "", i選択算定単位 = 3) Then
                    Is公費月途中And月額サービス = True
                End If
            End If

            If "" = msgCheck Then
                ' The overlap check uses the schedule's type, 事業所 and start/end; any result is
                ' prefixed so the user can tell it is an overlap.
                msgCheck = Is通所系スケジュールの時間重複チェックOK(mData.スケジュールデータ.サービス種類, mData.スケジュールデータ.FK_事業所, mData.スケジュールデータ.サービス開始_日時, mData.スケジュールデータ.サービス終了_日時)
                If "" <> msgCheck Then msgCheck = "スケジュール重複あり - " & msgCheck
            End If

            ' On error, the message goes to ErrMsg and lblMsg, the title and unit label are
            ' cleared, and mData.スケジュールデータ is not rebuilt.
            If msgCheck <> "" Then
                .ErrMsg = msgCheck

                タイトル_サービスコードと名称 = ""

                With クライアントForm
                    .lblMsg.Text = msgCheck
                    .lbl単位数.Text = ""
                    .picタイトル.Refresh()
                End With
            Else
                ' Without errors the schedule is rebuilt and its units recalculated, and the
                ' result replaces the schedule held in mData.
                mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
            End If
        End With

        ' Cleared so that later control events can trigger the next recalculation.
        mIsScreen2Dataの処理中 = False


        Return True
    End Function

    ''' <summary>
    ''' For each day selected on the calendar, the main service and every 加算 are checked against
    ''' that day's 要介護度. The first mismatch fills iMsg and stops the scan; the caller reads only
    ''' iMsg, so an empty iMsg means every selected day passed.
    ''' </summary>
    Private Function Check総合事業独自定率定額_介護度AndSetエラーメッセージ(ByRef iMsg As String) As Boolean
        Dim i日付 As Integer
        For i日付 = 1 To 31
            If カレンダ_日付List(i日付) = True Then


                Dim i要介護度 As String

                With mData.スケジュールデータ
                    i要介護度 = 請求_利用者情報().保険証情報.要介護リスト(i日付)
                    Dim i介護度_要支援1 As Boolean = i要介護度 = "要支援１"
                    Dim i介護度_要支援2 As Boolean = i要介護度 = "要支援２"
                    Dim i介護度_事業対象者 As Boolean = i要介護度 = "事業対象者"
                    Dim i介護度_予防 As Boolean = False

                    ' For example, a day with 要支援１ produces "要支援１が使用できないサービスを選択しています".
                    Dim iエラーMsg As String = String.Format("{0}が使用できないサービスを選択しています", i要介護度)

                    ' The master is looked up for the calendar's default year and month on that
                    ' day; calendar month 2018/04 and day 15 query 2018/04/15.
                    Dim iサービスマスタ = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(
                                ._対象_総合事業_保険者番号,
                                DateSerial(fc.d日付関係.西暦Y_Int(画面_dateカレンダー._Myデフォルト年月),
                                    fc.d日付関係.西暦M_Int(画面_dateカレンダー._Myデフォルト年月), i日付),
                                    Mid(.サービス種類, 1, 2), .サービスコード)
                    If Not is総合事業独自定率定額_介護度合致(i要介護度, iサービスマスタ) Then
                        iMsg = iエラーMsg
                        Return False
                    End If

                    ' Each "/"-separated entry is a 4-character code plus a yyyyMM. Empty entries
                    ' (for example after a trailing "/"), unparseable months and codes without a
                    ' master are all skipped rather than treated as errors.
                    For Each 加算コード_適用開始年月 As String In Split(._対象_総合事業_加算行_算定コード_適用開始年月_リスト, "/")
                        If "" <> 加算コード_適用開始年月 Then
                            Dim S加算コード As String = Mid(加算コード_適用開始年月, 1, 4)
                            Dim S適用開始年月 As String = Mid(加算コード_適用開始年月, 5, 6)

                            Dim 適用開始年月 As Date = Nothing
                            If DateJp.TryParse(Mid(S適用開始年月, 1, 4) & "/" & Mid(S適用開始年月, 5, 2) & "/01", 適用開始年月) Then

                                Dim iサービスマスタ2 = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(._対象_総合事業_保険者番号, 適用開始年月, Mid(.サービス種類, 1, 2), S加算コード)
                                If iサービスマスタ2 IsNot Nothing Then
                                    If Not is総合事業独自定率定額_介護度合致(i要介護度, iサービスマスタ2) Then
                                        iMsg = iエラーMsg
                                        Return False
                                    End If
                                End If
                            End If
                        End If
                    Next

                End With
            End If
        Next

    End Function

    ''' <summary>
    ''' Returns False only when 要介護度 is 要支援１, 要支援２ or 事業対象者 and the matching 実施区分 is not 2. A
    ''' Nothing master, or any other 要介護度 such as 要介護１, returns True.
    ''' </summary>
    Private Function is総合事業独自定率定額_介護度合致(i要介護度 As String, iサービスマスタ As cデータ_登録情報_総合事業サービスコード) As Boolean
        Dim i介護度_要支援1 As Boolean = i要介護度 = "要支援１"
        Dim i介護度_要支援2 As Boolean = i要介護度 = "要支援２"
        Dim i介護度_事業対象者 As Boolean = i要介護度 = "事業対象者"

        If iサービスマスタ IsNot Nothing Then
            If i介護度_要支援1 AndAlso fc.ToInt(iサービスマスタ.要支援１受給者実施区分, False) <> 2 Then
                Return False
            End If
            If i介護度_要支援2 AndAlso fc.ToInt(iサービスマスタ.要支援２受給者実施区分, False) <> 2 Then
                Return False
            End If
            If i介護度_事業対象者 AndAlso fc.ToInt(iサービスマスタ.事業対象者実施区分, False) <> 2 Then
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Copies the sender's stored default times into the time boxes; Checked is not examined, so
    ''' the radio losing its check also writes its times.
    ''' </summary>
    Private Sub クライアントForm_単位別サービス提供時間Click(sender As Object, e As EventArgs)

        With クライアントForm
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
    ''' Filled by クライアントForm_事業所選択後のデフォルト値を設定; they stay at their previous values when the type is
    ''' neither A7 nor A8.
    ''' </summary>
    Dim m開始時間_デフォルト値 As Date
    Dim m終了時間_デフォルト値 As Date

    Dim m単位1_提供時間_開始_デフォルト値 As Date
    Dim m単位1_提供時間_終了_デフォルト値 As Date
    Dim m単位2_提供時間_開始_デフォルト値 As Date
    Dim m単位2_提供時間_終了_デフォルト値 As Date
    Dim m単位3_提供時間_開始_デフォルト値 As Date
    Dim m単位3_提供時間_終了_デフォルト値 As Date

    ''' <summary>
    ''' Records the 事業所 on the schedule, loads its A7 or A8 default times, and sets up the unit
    ''' radios with the schedule's current start and end times before any default overwrites the
    ''' time boxes.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        With CType(mData.スケジュールデータ, c月間スケジュールA3A4A7A8_総合事業独自定率定額)
            .FK_事業所 = jjV2.PK_サービス事業者

            If mサービス種類 = "A7" Then
                m開始時間_デフォルト値 = jjV2.詳細_通所型サービスA7_開始時間
                m終了時間_デフォルト値 = jjV2.詳細_通所型サービスA7_終了時間
                m単位1_提供時間_開始_デフォルト値 = jjV2.詳細_通所型サービスA7_単位1_開始時間
                m単位1_提供時間_終了_デフォルト値 = jjV2.詳細_通所型サービスA7_単位1_終了時間
                m単位2_提供時間_開始_デフォルト値 = jjV2.詳細_通所型サービスA7_単位2_開始時間
                m単位2_提供時間_終了_デフォルト値 = jjV2.詳細_通所型サービスA7_単位2_終了時間
                m単位3_提供時間_開始_デフォルト値 = jjV2.詳細_通所型サービスA7_単位3_開始時間
                m単位3_提供時間_終了_デフォルト値 = jjV2.詳細_通所型サービスA7_単位3_終了時間

            ElseIf mサービス種類 = "A8" Then
                m開始時間_デフォルト値 = jjV2.詳細_通所型サービスA8_開始時間
                m終了時間_デフォルト値 = jjV2.詳細_通所型サービスA8_終了時間
                m単位1_提供時間_開始_デフォルト値 = jjV2.詳細_通所型サービスA8_単位1_開始時間
                m単位1_提供時間_終了_デフォルト値 = jjV2.詳細_通所型サービスA8_単位1_終了時間
                m単位2_提供時間_開始_デフォルト値 = jjV2.詳細_通所型サービスA8_単位2_開始時間
                m単位2_提供時間_終了_デフォルト値 = jjV2.詳細_通所型サービスA8_単位2_終了時間
                m単位3_提供時間_開始_デフォルト値 = jjV2.詳細_通所型サービスA8_単位3_開始時間
                m単位3_提供時間_終了_デフォルト値 = jjV2.詳細_通所型サービスA8_単位3_終了時間

            End If

            ' Receives the current schedule times formatted as hours and minutes along with the
            ' three unit ranges.
            Call c吹き出し_月間_16_通所リハ.Set単位別提供時間(クライアントForm.radio単位1_提供時間, クライアントForm.radio単位2_提供時間, クライアントForm.radio単位3_提供時間, m単位1_提供時間_開始_デフォルト値, m単位1_提供時間_終了_デフォルト値, m単位2_提供時間_開始_デフォルト値, m単位2_提供時間_終了_デフォルト値, m単位3_提供時間_開始_デフォルト値, m単位3_提供時間_終了_デフォルト値, .サービス種類, fc.d日付関係.時間HM(.サービス開始_日時, False), fc.d日付関係.時間HM(.サービス終了_日時, False))

            Dim iIs日付利用_予定日の月初使用 As Boolean
            Dim iDefault作成日付 As Date
            ' Entered only when the selected 事業所 equals the company's own 事業所 for this type and
            ' that value is not empty.
            If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(.サービス種類) AndAlso _
                    jjV2.PK_サービス事業者 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(.サービス種類) Then

                iDefault作成日付 = .サービス開始_日時
                iIs日付利用_予定日の月初使用 = False

                If データ_週間or月間 = en.吹き出し_週間or月間.週間 OrElse _
                                    mAdo.isNull_YMD_WeekYMD(.サービス開始_日時) OrElse _
                                    mAdo.isNull_YMD_WeekYMD(.サービス終了_日時) Then
                    iIs日付利用_予定日の月初使用 = True
                    iDefault作成日付 = mData.請求_利用者情報.請求年月_月初

                End If


            End If

            With クライアントForm

                ' A default time replaces the text only when it is not a null date, so an unset
                ' default keeps what the user typed.
                If Not mAdo.isNullDate(m開始時間_デフォルト値) Then
                    .time開始時間.Text = fc.d日付関係.時間HM(m開始時間_デフォルト値, False)
                End If
                If Not mAdo.isNullDate(m終了時間_デフォルト値) Then
                    .time終了時間.Text = fc.d日付関係.時間HM(m終了時間_デフォルト値, False)
                End If

            End With

        End With

    End Sub

    '20111121 - instant
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
        ' Shared by the service combo and the 加算 list; it is skipped while the flag is set,
        ' otherwise it recalculates and refreshes the 事業所 list.
        If mIsScreen2Dataの処理中 Then
            Exit Sub
        End If

        InvokeScreen2Data()
        '基本表示
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' 11.06.30
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub クライアントForm_日割期間_SelectedChanged(sender As Object, e As EventArgs)
        ' Only when both indexes are above 0 is diff = end - start + 1 computed; start 3 and end 7
        ' give 【5日間】. If end is before start, the other combo is reset to 0, which fires this
        ' handler again, clears the label and recalculates.
        Dim diff As Integer

        With クライアントForm
            If .cmb日割_開始日.SelectedIndex > 0 AndAlso .cmb日割_終了日.SelectedIndex > 0 Then
                diff = .cmb日割_終了日.SelectedIndex - .cmb日割_開始日.SelectedIndex + 1
                If diff < 1 Then
                    If sender.Equals(.cmb日割_開始日) Then
                        .cmb日割_終了日.SelectedIndex = 0
                    Else
                        .cmb日割_開始日.SelectedIndex = 0
                    End If
                    Exit Sub
                Else
                    .lbl日割り期間.Text = String.Format("【{0}日間】", CStr(diff))
                End If
            Else
                .lbl日割り期間.Text = ""
            End If
            ' Recalculates only outside InvokeScreen2Data, because that method's own control
            ' updates must not nest.
            If Not mIsScreen2Dataの処理中 Then
                InvokeScreen2Data()
                '基本表示
                m事業所リスト.RefreshJigyosyoList()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Filters the 加算 list, remembers the current code and month, rebuilds the combo and reselects
    ''' the same entry if it survived the filter, then recalculates. With nothing selected, an empty
    ''' code is passed, so set基本報酬select changes nothing.
    ''' </summary>
    Private Sub クライアントForm_絞込給付率_SelectedChanged(sender As Object, e As EventArgs)
        With クライアントForm
            Dim i給付率 As Integer = get絞り込み給付率()
            .My総合事業サービスList.給付率絞り込み(i給付率, .check絞込_給付率.Checked)

            Dim i選択サービスコード As String = ""
            Dim i選択適用開始年月 As String = ""
            Dim i選択適用開始日付 As Date = Nothing

            If .cmb本体サービス.SelectedItem IsNot Nothing Then
                i選択サービスコード = Mid(CType(.cmb本体サービス.SelectedItem, cComboData).内部キー, 1, 4)
                i選択適用開始年月 = Mid(CType(.cmb本体サービス.SelectedItem, cComboData).内部キー, 5, 6)
                i選択適用開始日付 = DateJp.CDate(Mid(i選択適用開始年月, 1, 4) & "/" & Mid(i選択適用開始年月, 5, 2) & "/01")
            End If

            '　サービスコードを絞り込んでリセット。
            set基本報酬ComboBoxItemデータ(i給付率, クライアントForm.check絞込_給付率.Checked)

            Call set基本報酬select(i選択サービスコード, i選択適用開始日付)

            クライアントForm_Value_Changed(Nothing, Nothing)
        End With

    End Sub

    ''' <summary>
    ''' Maps the filter key to 90, 80, 70 or 60; "すべて" or no selection gives Integer.MinValue, which
    ''' the filters treat as no rate restriction.
    ''' </summary>
    Private Function get絞り込み給付率() As Integer
        Dim i給付率 As Integer = Integer.MinValue
        Dim iSelectItem As cComboData = CType(クライアントForm.cmb絞込_給付率.SelectedItem, cComboData)
        If iSelectItem IsNot Nothing Then
            If "90" = iSelectItem.内部キー Then
                i給付率 = 90
            ElseIf "80" = iSelectItem.内部キー Then
                i給付率 = 80
            ElseIf "70" = iSelectItem.内部キー Then
                i給付率 = 70
            ElseIf "60" = iSelectItem.内部キー Then
                i給付率 = 60
            End If
        End If

        Return i給付率
    End Function

    ''' <summary>
    ''' The indexes follow the order in which the constructor added the items; any other rate
    ''' selects すべて at index 0.
    ''' </summary>
    Private Sub set絞り込み給付率(ByVal i給付率 As Integer)
        If 90 = i給付率 Then
            クライアントForm.cmb絞込_給付率.SelectedIndex = 1
        ElseIf 80 = i給付率 Then
            クライアントForm.cmb絞込_給付率.SelectedIndex = 2
        ElseIf 70 = i給付率 Then
            クライアントForm.cmb絞込_給付率.SelectedIndex = 3
        ElseIf 60 = i給付率 Then
            クライアントForm.cmb絞込_給付率.SelectedIndex = 4
        Else
            クライアントForm.cmb絞込_給付率.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Set only in the constructor for 独自定率 types.
    ''' </summary>
    Dim mRiyosyaInf As c請求_利用者情報

    ''' <summary>
    ''' Keeps codes for the schedule's insurer and type whose yyyyMM range covers the billing month;
    ''' for billing month 2018/4, "201804" must lie between 適用開始年月 and 適用終了年月. Both are six-digit
    ''' strings, so string comparison orders them by date.
    ''' </summary>
    Private Sub サービスコード表示()
        Dim i保険者番号 As String = mData.スケジュールデータ._対象_総合事業_保険者番号

        Dim その時の証記載年月 = 請求_利用者情報().請求年月_月初
        Dim i証記載年月 As String = その時の証記載年月.Year.ToString & その時の証記載年月.Month.ToString("00")


        Call Clear基本報酬ラベル()

        サービスコードlist = cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ.Where(Function(a) a.証記載保険者番号 = i保険者番号 AndAlso a.適用開始年月 <= i証記載年月 AndAlso i証記載年月 <= a.適用終了年月 AndAlso a.サービス種類コード = mサービス種類).OrderBy(Function(a) a.サービス項目コード)

        '20111124
        set基本報酬ComboBoxItemデータ(get絞り込み給付率, クライアントForm.check絞込_給付率.Checked)

        Dim iScheduleA7 As c月間スケジュールA3A4A7A8_総合事業独自定率定額
        iScheduleA7 = CType(mData.スケジュールデータ, c月間スケジュールA3A4A7A8_総合事業独自定率定額)
        クライアントForm.My総合事業サービスList.SetDataList(サービスコードlist.ToList, iScheduleA7, データ_週間or月間)

    End Sub

    ''' <summary>
    ''' Resets every master label to its bare prefix, as used when no service is selected.
    ''' </summary>
    Private Sub Clear基本報酬ラベル()
        クライアントForm.lbl選択中_開始年月.Text = "適用開始年月："
        クライアントForm.lbl選択中_終了年月.Text = "適用終了年月："
        クライアントForm.lbl選択中_算定単位.Text = "算定単位："
        クライアントForm.lbl選択中_制限日数回数.Text = "制限日数・回数："
        クライアントForm.lbl選択中_算定回数制限期間.Text = "算定回数制限期間："

        クライアントForm.lbl支給限度額対象.Text = "支給限度額対象："
        'iサービスマスタの値設定
        クライアントForm.lbl事業対象者実施区分.Text = "事業対象者実施区分："
        クライアントForm.lbl要支援１実施区分.Text = "要支援１実施区分："
        クライアントForm.lbl要支援２実施区分.Text = "要支援２実施区分："

    End Sub

    ''' <summary>
    ''' In weekly mode, 算定単位 2 (日割) codes are dropped. For 独自定率 types, codes at 90/80/70/60 are kept
    ''' only when they match i給付率 or i給付率 is Integer.MinValue, and codes at any other rate only when
    ''' iIs908070以外表示 is True.
    ''' </summary>
    Private Sub set基本報酬ComboBoxItemデータ(ByVal i給付率 As Integer, ByVal iIs908070以外表示 As Boolean)
        Dim iサービス As cデータ_登録情報_総合事業サービスコード

        If サービスコードlist Is Nothing Then
            Exit Sub
        End If

        クライアントForm.cmb本体サービス.Items.Clear()

        For Each iサービス In サービスコードlist

            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                If fc.ToInt(iサービス.算定単位, False) = 2 Then
                    Continue For
                End If
            End If

            If c請求_基本.is総合事業_独自定率サービス(mData.スケジュールデータ.サービス種類) Then
                Select Case iサービス.給付率
                    Case 90, 80, 70, 60
                        If iサービス.給付率 <> i給付率 AndAlso i給付率 <> Integer.MinValue Then
                            Continue For
                        End If
                    Case Else
                        If Not iIs908070以外表示 Then
                            Continue For
                        End If
                End Select
            End If

            ' The combo key is the item code followed by 適用開始年月, which set基本報酬select and
            ' InvokeScreen2Data split at positions 1-4 and 5-10.
            Dim sub項目コード As String = iサービス.適用開始年月_表示
            Dim subサービス名称 As String = ""
            If c請求_基本.is総合事業_独自定率サービス(mサービス種類) Then
                subサービス名称 = iサービス.サービス項目コード & " " & iサービス.サービス名称.PadRight(65 - fc.s文字関係.ByteLengthFromString(iサービス.サービス名称)) & _
                iサービス.単位数.ToString.PadLeft(4) & "単位 給付率" & iサービス.給付率_表示.PadLeft(3) & "%"
            ElseIf c請求_基本.is総合事業_独自定額サービス(mサービス種類) Then
                subサービス名称 = iサービス.サービス項目コード & " " & iサービス.サービス名称.PadRight(65 - fc.s文字関係.ByteLengthFromString(iサービス.サービス名称)) & _
                iサービス.単位数.ToString.PadLeft(4) & "単位 利用者負担額" & iサービス.利用者負担額_表示.PadLeft(5) & "円"
            End If

            Dim iComboData As cComboData = New cComboData(subサービス名称, iサービス.サービス項目コード & iサービス.適用開始年月)
            クライアントForm.cmb本体サービス.Items.Add(iComboData)

        Next

    End Sub

    ''' <summary>
    ''' Called once from the constructor before mData exists; events raised before 初期表示処理 clears the
    ''' flag are ignored by the handlers.
    ''' </summary>
    Private Sub AddHandler_Sub()

        AddHandler クライアントForm.radio単位1_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
        AddHandler クライアントForm.radio単位2_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
        AddHandler クライアントForm.radio単位3_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click

        AddHandler クライアントForm.cmb本体サービス.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.My総合事業サービスList.ValueChangeEvent, AddressOf クライアントForm_Value_Changed

        '2012 日中活動サービス
        AddHandler クライアントForm.cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_日割期間_SelectedChanged
        AddHandler クライアントForm.cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_日割期間_SelectedChanged

        AddHandler クライアントForm.cmb絞込_給付率.SelectedIndexChanged, AddressOf クライアントForm_絞込給付率_SelectedChanged
        AddHandler クライアントForm.check絞込_給付率.CheckedChanged, AddressOf クライアントForm_絞込給付率_SelectedChanged


        ' 08.09.24 時間テキストボックスの入力モードを追加
        AddHandler クライアントForm.time開始時間.TextBox1.MouseClick, AddressOf time時間_MouseClick
        AddHandler クライアントForm.time終了時間.TextBox1.MouseClick, AddressOf time時間_MouseClick
    End Sub

#Region " 時間チェック  "

    ''' <summary>
    ''' The base class handles the time text first, then the schedule is recalculated unless
    ''' InvokeScreen2Data is already running.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        Call MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If Not mIsScreen2Dataの処理中 Then InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' The base class updates the day selection first, so the recalculation sees the new calendar
    ''' days.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)

        If Not mIsScreen2Dataの処理中 Then InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' The day number comes from the button text; a day holding a 〆 record cancels the click and
    ''' shows which record type blocks it.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付_クリック前(sender As MyButton, ByRef isCancel As Boolean)
        Dim i日付 As Integer = fc.ToInt(sender._My文字列, False)

        If m記録_〆 IsNot Nothing AndAlso m記録_〆(i日付) IsNot Nothing Then
            MsgBox(String.Format("{0}日は「〆({1})」記録があるのでクリックできません。", i日付, m記録_〆(i日付)._p記録区分.ToString), MsgBoxStyle.Exclamation)
            isCancel = True
        End If
    End Sub

    ''' <summary>
    ''' Moves focus to the clicked inner TextBox of the time control.
    ''' </summary>
    Private Sub time時間_MouseClick(sender As Object, e As EventArgs)
        Call CType(sender, TextBox).Focus()
    End Sub
    ''' <summary>
    ''' Indexed by day of month; an element that is not Nothing marks a day with a 〆 record.
    ''' </summary>
    Private m記録_〆() As cデータ_サービス開始終了記録

#End Region

    ''' <summary>
    ''' Passed to s_Check通所系_記録関連 in the constructor together with the flag that follows.
    ''' </summary>
    Private m記録_入浴介助加算() As cデータ_入浴記録

    ''' <summary>
    ''' When True, 初期表示処理 disables the time boxes and the unit-time panel.
    ''' </summary>
    Private mIs記録による日付Disable As Boolean
    Private mIs記録による入浴介助加算Disable As Boolean

    ''' <summary>
    ''' Passed to s_Check通所系_記録関連 in the constructor together with mIs記録による機能訓練加算Disable.
    ''' </summary>
    Private m記録_機能訓練加算() As cデータ_機能訓練記録01_基本
    Private mIs記録による機能訓練加算Disable As Boolean

End Class
