' Drives the balloon editor for one non-insurance service entry in a monthly or weekly schedule.
' The constructor creates the form, wires control events, copies the day list and care-level list,
' and, for services flagged 通所日付別で表示対象とする, loads service records that can lock days and controls.
' クライアントForm_Myプログラム開始 resets the labels and runs 初期表示処理. Later edits go through
' クライアントForm_Value_Changed or the time handlers into InvokeScreen2Data, which writes the time
' flags and times into the schedule, refreshes prices through setコードと名称コントロール and rebuilds the
' schedule. mIsScreen2Dataの処理中 is shared by these methods so that control changes made during a
' refresh do not re-enter InvokeScreen2Data. Master lookups and price fields switch between two
' service masters, depending on whether the yyyyMM billing month string is at or after a cutoff
' month.
Imports FCLib

Public Class c吹き出し_月間_99_保険外

    Inherits c吹き出し_画面_共通

    ''' <summary>
    ''' The constructor keeps the previous Run.クライアントForm in Run.SaveクライアントForm, then stores this
    ''' form in Run.クライアントForm.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_99_保険外

    Public mData As c吹き出し_データ_共通

    ''' <summary>
    ''' Has 32 slots. The constructor fills days 1 to 31 and slot 0 is never filled;
    ''' Createサービス種類別スケジュール indexes it by the day of month of the start date.
    ''' </summary>
    Dim m要介護度リスト(31) As String
    ''' <summary>
    ''' The constructor reallocates it to 32 slots. It stays all False when the caller passes no day
    ''' list, and it is handed to 初期表示_共通 during the initial display.
    ''' </summary>
    Private m提供票日付リスト() As Boolean

    Private mIsScreen2Dataの処理中 As Boolean = False

    ''' <summary>
    ''' These record arrays and lock flags are only loaded for services flagged 通所日付別で表示対象とする.
    ''' Otherwise the arrays stay Nothing and the flags stay False. m記録_〆 is indexed by day of month
    ''' in the calendar-click check.
    ''' </summary>
    Dim m記録_〆() As cデータ_サービス開始終了記録
    Dim m記録_入浴介助加算() As cデータ_入浴記録
    ''' <summary>
    ''' When True, the time radios and time boxes are kept disabled in every method that enables
    ''' them.
    ''' </summary>
    Dim mIs記録による日付Disable As Boolean
    Dim mIs記録による入浴介助加算Disable As Boolean
    Dim m記録_機能訓練加算() As cデータ_機能訓練記録01_基本
    Dim mIs記録による機能訓練加算Disable As Boolean

    '220930
    Sub New(ByRef iスケジュールデータ As c月間スケジュール99_保険外, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean)

        ' The base constructor runs before anything else, because the next line already uses the
        ' base member m事業所リスト.
        MyBase.New()

        ' Only the first two characters of the service type are passed as the list option.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_99_保険外
        ' The previous global form is saved before this form replaces it, so whatever the global
        ' held before is still reachable.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        クライアントForm.num単価本体.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        クライアントForm.num単価本体.TextBox1.MaxLength = 8
        クライアントForm.num単価.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        クライアントForm.num単価.TextBox1.MaxLength = 8

        'WithEvents追加分
        AddHandler_Sub()

        ' Later steps in the constructor read the billing month and the schedule from mData, so it
        ' has to be built first.
        Me.mData = New c吹き出し_データ_共通(CreateControlList, riyosyaInf, iスケジュールデータ, Nothing)

        ' Billing month as a six-digit yyyyMM string. Plain string comparison with the cutoff then
        ' orders months correctly.
        Dim 請求年月 = mData.請求_利用者情報.請求年月_月初.ToString("yyyyMM")

        'ラベル初期化
        クライアントForm.lbl通所日付別コメント.Visible = False

        Dim sch As c月間スケジュール99_保険外 = mData.スケジュールデータ
        Dim hc As cデータ_登録_保険外サービスBase = get保険外サービス(sch.保険外コード, 請求年月)
        ' Only day-service-style services load the closing, bath and training records and show the
        ' per-day comment. For any other service, the record arrays stay Nothing.
        If hc.通所日付別で表示対象とする Then

            クライアントForm.lbl通所日付別コメント.Visible = True

            ' The record arrays, lock flags and calendar passed here are the same fields read
            ' later by 初期表示処理, setコードと名称コントロール, クライアントForm_Value_Changed and the calendar-click
            ' check.
            c吹き出し_月間_15_通所介護.s_Check通所系_記録関連(riyosyaInf, i提供票_日付リスト _
                , iスケジュールデータ.intサービス種類, iスケジュールデータ.サービス開始_日時 _
                , m記録_〆 _
                , mIs記録による日付Disable _
                , m記録_入浴介助加算 _
                , mIs記録による入浴介助加算Disable _
                , m記録_機能訓練加算 _
                , mIs記録による機能訓練加算Disable _
                , クライアントForm.dateカレンダー _
                )

        End If

        '20110722追加↓
        '一応、Screen_2データ起動時のセットの為、コントロールに反映処理する必要はない
        ReDim m提供票日付リスト(31)
        ' A supplied day list locks the calendar and copies days 1 to 31, so the caller's array
        ' needs at least 32 slots. Slot 0 is not copied.
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = False
            For cnt As Integer = 1 To 31
                m提供票日付リスト(cnt) = i提供票_日付リスト(cnt)
            Next
        End If
        '20110722追加↑

        '要介護度のデータをコピーしておく
        For cnt As Integer = 1 To 31
            ' The care level for each day is copied, so the insurance-card list must also have
            ' slots up to 31.
            m要介護度リスト(cnt) = riyosyaInf.保険証情報.要介護リスト(cnt)
        Next


    End Sub

    ''' <summary>
    ''' These overrides map each base-class screen slot to the matching control on this form.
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
    ''' No start-date panel is supplied for this screen, so Nothing is returned. The end-date slot
    ''' below does the same.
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
            Return クライアントForm.lbl単位数
        End Get
    End Property

    ''' <summary>
    ''' The base-class business-name slot is mapped to lbl課金名称, which setコードと名称コントロール fills with the
    ''' charge name of the chosen service.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl事業所名称() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl課金名称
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

    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            ' The weekday value is read from the schedule data after casting it to the
            ' non-insurance schedule type.
            Return DirectCast(mData.スケジュールデータ, c月間スケジュール99_保険外)._週間データ用_曜日
        End Get
    End Property


    ''' <summary>
    ''' Builds a new schedule from the current one. It takes the given start and end times and
    ''' business cache, and copies the service type, update key, code, unit, time flags, both unit
    ''' prices and provider name.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As DateTime, サービス終了日時 As DateTime, jjV2 As cCashJigyosyo) As c請求_基本
        Dim sch As c月間スケジュール99_保険外 = Nothing

        Dim t As c月間スケジュール99_保険外 = mData.スケジュールデータ
        ' The day of month of the start time (1 to 31) selects the care level copied in the
        ' constructor.
        Dim m要介護度 As String = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))

        sch = New c月間スケジュール99_保険外(ToInt(t.サービス種類), True, _
                                     t.更新キー, _
                                     jjV2, mData.請求_利用者情報.公費リスト, _
                                     サービス開始日時, _
                                     サービス終了日時, _
                                     t.保険外コード, _
                                     t._sサービス単位, _
                                     t._s有無_時間指定, _
                                     t._s有無_時間重複チェック, _
                                     t._s単価本体, _
                                     t._s単価, _
                                     t.保険外事業所名)

        Return sch


    End Function

    ''' <summary>
    ''' Prepares the form before a service is chosen. It sets the labels to their neutral state and
    ''' then runs the initial display for the billing month.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        Dim 請求年月 As String = mData.請求_利用者情報.請求年月_月初.ToString("yyyyMM")


        Dim t As f吹き出し_99_保険外 = クライアントForm


        InitContorols()

        ' In weekly mode the "not specified" radio is disabled. In monthly mode the calendar is
        ' shown instead.
        If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
            InitControls_週間()
            t.radio指定なし.Enabled = False

        Else
            t.dateカレンダー.Visible = True

        End If

        '●「時間・回」の設定
        Dim hc As cデータ_登録_保険外サービスBase = Nothing

        ' This default unit text is later replaced by setコードと名称コントロール once a service with a charge
        ' code is known.
        t.lbl単価単位.Text = "時間・回 （税込み）"

        '●分類/提供者
        t.lbl分類.Text = ""
        t.lbl提供者.Text = ""
        ' The provider-name history combo is hidden and loaded with an empty key. Only services
        ' with the special provider key show it again.
        t.hist保険外事業所名.Visible = False
        t.hist保険外事業所名._Myデータ読込み("")

        t.lbl料金単位.Text = "円 （税込み）"

        ' "0" is not the lump-sum code "3", so chgDisplay starts with the read-only price labels
        ' rather than the editable price boxes.
        Dim 単価単位 As String = "0"
        chgDisplay(単価単位, 請求年月)

        t.lbl料金計算式.Text = ""

        '●Msgコントロール初期化
        t.lblMsg.Text = "保険外サービスを指定してください"

        t = Nothing
        初期表示処理(請求年月)

    End Sub
    ''' <summary>
    ''' Releases the form reference held by this object.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Returns the shared data object that every method here reads its schedule and billing data
    ''' from.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本

        Return mData

    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form

        Return クライアントForm

    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        Return True 'とりあえずOK返し

    End Function

    ''' <summary>
    ''' Asserts that the cache is set, hands back a new empty errItems list, and returns True. The
    ''' With block performs no checks.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean

        fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)

        Dim rc As Boolean = True
        Dim errMsg As String = ""

        Dim tej As c月間スケジュール99_保険外 = mData.スケジュールデータ
        With iキャッシュ_データ '一括登録のデータの場合は、出力しない。（プロパティの内容が更新時に関わる項目にのみしか反応しないため）

        End With

        Return rc


    End Function

    ''' <summary>
    ''' Restores the stored lump-sum price, fills the labels, runs the common initial display, then
    ''' runs one full refresh before setting the radio locks. Radio states set after
    ''' InvokeScreen2Data therefore have the last word.
    ''' </summary>
    Private Sub 初期表示処理(YM As String)


        Dim t As f吹き出し_99_保険外 = Me.クライアントForm

        Dim tj As c月間スケジュール99_保険外 = mData.スケジュールデータ

        Dim 保険外事業所名 As String = tj.保険外事業所名

        Dim hc As cデータ_登録_保険外サービスBase = get保険外サービス(tj.保険外コード, YM)


        ' The flag is raised so that setting the price text does not fire
        ' クライアントForm_Value_Changed. The stored price only matters when the service unit is "3"
        ' (lump sum). At or after the cutoff month the base price box is filled; before it, the
        ' tax-included price box is filled.
        mIsScreen2Dataの処理中 = True
        If ToInt(tj._sサービス単位) = 3 Then
            If YM >= CStr(201910) Then
                t.num単価本体.TextBox1.Text = tj._s単価本体
            Else
                t.num単価.TextBox1.Text = tj._s単価
            End If
        End If
        mIsScreen2Dataの処理中 = False

        setコードと名称コントロール()

        初期表示_共通(m提供票日付リスト)
        ' The flag is cleared so that the following InvokeScreen2Data is not skipped by its own
        ' re-entry guard. That call pushes the form state into the schedule once.
        mIsScreen2Dataの処理中 = False
        InvokeScreen2Data()

        t.radio指定あり.Enabled = Not mIs記録による日付Disable

        ' Day-service-style services always disable "not specified", even when no record locks the
        ' dates.
        If hc.通所日付別で表示対象とする Then

            t.radio指定なし.Enabled = False

        Else
            t.radio指定なし.Enabled = Not mIs記録による日付Disable
        End If

        ' This applies only when the debug ini setting is on and the schedule already points at
        ' the special provider key. In that case the provider-name combo is shown with the stored
        ' name.
        If PropIni.IsDebug_保険外サービス事業所名_入力あり Then
            If tj.FK_事業所 = "000000000000_0" Then
                t.lbl提供者.Text = "提供者："
                t.hist保険外事業所名.Visible = True
                t.hist保険外事業所名._Myデータ取得または設定 = 保険外事業所名
            End If
        End If

        t = Nothing

        'デバッグ用の保険外サービスマスタ内容を、保険外サービスリストに反映する。
        If YM >= CStr(201910) Then
            m保険外サービスリスト.RefreshHokengaiList()
        Else
            m旧保険外サービスリスト.RefreshHokengaiList()
        End If

    End Sub

    ''' <summary>
    ''' Reads the master entry for the schedule's code and sets the time radios and boxes from the
    ''' stored flags. It then fills the charge name, category, provider, unit price, unit labels and
    ''' price formula, and finally writes the service unit and prices back into the schedule.
    ''' </summary>
    Private Sub setコードと名称コントロール()

        Dim sd As String
        Dim ed As String


        Dim hc As cデータ_登録_保険外サービスBase
        Dim 請求年月 = mData.請求_利用者情報.請求年月_月初.ToString("yyyyMM")
        Dim tej As c月間スケジュール99_保険外 = mData.スケジュールデータ

        hc = get保険外サービス(tej.保険外コード, 請求年月)

        Dim hc_201910 As cデータ_登録_保険外サービス_201910 = Nothing
        ' hc_201910 is only loaded at or after the cutoff month. Every later read of it sits
        ' inside the same month check, so before the cutoff it stays Nothing.
        If 請求年月 >= CStr(201910) Then
            hc_201910 = mCashManager.Get保険外サービス情報_201910(tej.保険外コード)
        End If

        'ここは大丈夫
        mIsScreen2Dataの処理中 = True


        With クライアントForm

            ' The first character of the time flag is "2" when times are specified.
            ' InvokeScreen2Data stores either "2.あり" or "1.なし".
            If Mid(tej._s有無_時間指定, 1, 1) = "2" Then
                .radio指定あり.Checked = True
                .time開始時間.Enabled = Not mIs記録による日付Disable
                .time終了時間.Enabled = Not mIs記録による日付Disable
                '20110722追加↓
                If Run.MinorNo <> en.タブシート_番号.実績管理_アサインPro実績 Then
                    .chk時間重複.Enabled = True
                End If
                '20110722追加↑
                sd = d日付関係.時間HM(tej.サービス開始_日時)
                ed = d日付関係.時間HM(tej.サービス終了_日時)

                '●00:00～23:59(=全日)の場合、空にセットする。
                If sd = "00:00" AndAlso ed = "23:59" Then
                    sd = ""
                    ed = ""
                End If

                ' Null start or end dates are shown as empty boxes.
                If isNullDate(tej.サービス開始_日時) Then sd = ""
                If isNullDate(tej.サービス終了_日時) Then ed = ""

                .time開始時間.Text = sd
                .time終了時間.Text = ed

                .chk時間重複.Checked = (Mid(tej._s有無_時間重複チェック, 1, 1) = "2")

            Else

                ' With no time specified, the times are cleared and locked, and the overlap check
                ' is disabled.
                .radio指定なし.Checked = True
                .time開始時間.Enabled = False
                .time終了時間.Enabled = False
                .chk時間重複.Enabled = False
                .time開始時間.Text = ""
                .time終了時間.Text = ""

            End If

            ' If the master returns an empty charge code, the whole block below is skipped. The
            ' labels then keep their previous contents and this default is never used.
            Dim 単価計算単位 As String = "0"

            If hc.課金コード <> "" Then

                .lbl課金名称.Text = hc.課金名称
                .lbl分類.Text = "分類：" + hc.分類
                ' Provider handling has three cases. A found provider shows its name in blue and
                ' copies its key into the schedule. The special provider key shows a blank
                ' provider label and restores the typed name. Any other key clears the label.
                Dim jjV2 = mCashManager.Get_サービス事業所情報_PK_Key(hc.FK_サービス事業者)

                If jjV2.PK_サービス事業者 <> "" Then
                    .lbl提供者.Text = "提供者：" & jjV2.名称
                    .lbl課金名称.ForeColor = Color.Blue
                    tej.FK_事業所 = hc.FK_サービス事業者
                ElseIf hc.FK_サービス事業者 = "000000000000_0" Then
                    .lbl提供者.Text = "提供者："
                    .hist保険外事業所名._Myデータ取得または設定 = tej.保険外事業所名
                Else
                    .lbl提供者.Text = ""
                End If


                単価計算単位 = Mid(hc.料金計算単位, 1, 1)
                tej._sサービス単位 = hc.料金計算単位

                Select Case 単価計算単位

                    Case "3"    '一時金
                        ' A lump-sum price is entered by the user, so the unit-price label only
                        ' shows "(指定)".
                        .lbl単価._My文字列 = "(指定)"

                    Case Else
                        .lbl単価._My文字列 = Format(hc.金額, "##,##0")

                End Select
                .lbl単価.Refresh()


                Select Case 単価計算単位

                    ' Per-step charges build the unit text from the step minutes. For example,
                    ' step "30", unit name "回" and tax class "課税" give "30分・回 （課税）". A time range
                    ' is required, so "specified" is forced and "not specified" is disabled.
                    Case "2" '一回ごとの単位
                        If 請求年月 >= CStr(201910) Then
                            If hc_201910.課金単位名称 <> "" Then
                                .lbl単価単位.Text = hc.刻み単位 & "分・" & hc_201910.課金単位名称 & " （" & hc_201910.税区分 & "）"
                            Else
                                .lbl単価単位.Text = hc.刻み単位 & "分 （" & hc_201910.税区分 & "）"
                            End If
                        Else
                            .lbl単価単位.Text = hc.刻み単位 & "分・回 （税込み）"
                        End If
                        .radio指定あり.Checked = True
                        .radio指定なし.Enabled = False
                        .radio指定あり.Enabled = Not mIs記録による日付Disable

                        .time開始時間.Enabled = Not mIs記録による日付Disable

                        .time終了時間.Enabled = Not mIs記録による日付Disable
                        '20110722追加↓
                        If Run.MinorNo <> en.タブシート_番号.実績管理_アサインPro実績 Then
                            .chk時間重複.Enabled = True
                        End If
                        '20110722追加↑

                    Case Else

                        If 請求年月 >= CStr(201910) Then
                            If hc_201910.課金単位名称 <> "" Then
                                .lbl単価単位.Text = hc_201910.課金単位名称 & " （" & hc_201910.税区分 & "）"
                            Else
                                .lbl単価単位.Text = " （" & hc_201910.税区分 & "）"
                            End If
                        Else
                            .lbl単価単位.Text = "時間・回 （税込み）"
                        End If

                        ' Other units allow "not specified" unless records lock the dates.
                        .radio指定なし.Enabled = Not mIs記録による日付Disable

                End Select

                '選択日の回数を表す（料金単価を表示するのに必要）
                Dim TC As Integer = 0
                ' TC counts the selected calendar days from 1 to 31. This count is the multiplier
                ' when no time is specified.
                With .dateカレンダー
                    Dim day選択リスト_全 As Boolean() = ._My選択日リスト
                    For cnt As Integer = 1 To 31
                        If day選択リスト_全(cnt) Then
                            TC = TC + 1
                        End If
                    Next cnt
                End With


                Dim TK As Integer = 0

                ' With no time specified, the charge is the unit price times the number of
                ' selected days. For example, a unit price of 1,000 and 4 days show
                ' "(料金単価：1,000円×4回 = 4,000円)".
                If .radio指定なし.Checked Then
                    If 請求年月 >= CStr(201910) Then
                        Select Case 単価計算単位

                            Case "3" '一時金
                                ' A lump sum at or after the cutoff month shows the tax-included
                                ' amount computed from the entered base amount.
                                Fill税込金額(.num単価本体, .lbl料金, hc_201910.税区分)

                            Case Else '上記以外
                                .lbl料金本体._My文字列 = Format(hc_201910.金額_本体, "##,##0")
                                .lbl料金._My文字列 = Format(hc.金額, "##,##0")

                        End Select
                        ' TK is read back from the formatted label after removing its commas, so
                        ' the formula uses the exact amount that is displayed.
                        TK = FCLib.fc.ToInt(Replace(.lbl料金._My文字列, ",", ""), True)

                        .lbl料金本体.Refresh()
                        .lbl料金.Refresh()
                    Else
                        Select Case 単価計算単位

                            Case "3" '一時金
                                ' A lump sum before the cutoff month takes the amount directly
                                ' from the price box the user typed into.
                                TK = FCLib.fc.ToInt(Replace(.num単価.TextBox1.Text.Trim, ",", ""), True)

                            Case Else '上記以外
                                .lbl料金._My文字列 = Format(hc.金額, "##,##0")
                                TK = hc.金額

                        End Select
                        .lbl料金.Refresh()
                    End If

                    .lbl料金計算式.Text = "(料金単価：" & Format(TK, "##,##0") & "円×" & TC & "回 = " & Format(TK * TC, "##,##0") & "円)"

                    '⇒スケジュールデータのサービス開始・終了日時を初期化する⇒再集計に影響がでるため
                    Dim tp_サービス開始日時 As DateTime = tej.サービス開始_日時
                    Dim tp_サービス終了日時 As DateTime = tej.サービス終了_日時
                    .time開始時間.Text = ""
                    .time終了時間.Text = ""
                    tej.サービス開始_日時 = tp_サービス開始日時
                    tej.サービス終了_日時 = tp_サービス終了日時

                Else
                    ' With times specified, the price labels and formula are cleared first, then
                    ' rebuilt below only when at least one day is selected.
                    .lbl料金本体._My文字列 = ""
                    .lbl料金本体.Refresh()
                    .lbl料金._My文字列 = ""
                    .lbl料金.Refresh()
                    .lbl料金計算式.Text = ""

                    '税込み金額を再度入れ直す。
                    If 請求年月 >= CStr(201910) Then
                        Select Case 単価計算単位

                            Case "3" '一時金
                                ' For a lump sum, the tax-included label is refilled from the base
                                ' box so it stays current after the labels were cleared.
                                Fill税込金額(.num単価本体, .lbl料金, hc_201910.税区分)
                                .lbl料金.Refresh()

                        End Select
                    End If

                    If TC > 0 Then
                        Dim st As DateTime
                        Dim ed_time As DateTime

                        ' Both times start at midnight and are parsed onto one fixed day. Only the
                        ' time of day therefore affects the minute difference.
                        st = #12:00:00 AM#
                        ed_time = st
                        If .time開始時間.Text <> "" AndAlso IsDate(.time開始時間.Text) Then
                            st = DateJp.CDate("2099-01-01 " & .time開始時間.Text)
                        End If
                        If .time終了時間.Text <> "" AndAlso IsDate(.time終了時間.Text) Then
                            ed_time = DateJp.CDate("2099-01-01 " & .time終了時間.Text)
                        End If


                        If Not isNullDate(st) AndAlso Not isNullDate(ed_time) Then
                            ' An end earlier than the start is moved to the next day. For example,
                            ' 22:00 to 01:00 becomes 180 minutes instead of a negative span.
                            If ed_time < st Then
                                'time終了が翌日にかけているケース
                                st = DateJp.CDate("2099-01-01 " & .time開始時間.Text)
                                ed_time = DateJp.CDate(d日付関係.翌日または前日(DateJp.CDate("2099-01-01"), 1) & " " & .time終了時間.Text)
                            Else
                                'time開始・終了が同じ日付のケース
                                st = DateJp.CDate("2099-01-01 " & .time開始時間.Text)
                                ed_time = DateJp.CDate("2099-01-01 " & .time終了時間.Text)
                            End If
                        End If


                        Dim TK_total As Integer = 0
                        Dim TK_1回 As Integer = 0
                        Dim TC_total As Integer = 0
                        Dim TC_1回 As Integer = 0

                        If 請求年月 >= CStr(201910) Then

                            Select Case 単価計算単位

                                ' A fixed-period unit multiplies by the number of selected days.
                                Case "1"
                                    TC_total = TC
                                    .lbl料金本体._My文字列 = Format(hc_201910.金額_本体, "##,##0")
                                    .lbl料金._My文字列 = Format(hc.金額, "##,##0")
                                    TK = hc.金額

                                Case "2" '一回ごと
                                    ' Calc金額 runs twice: once with the base price to fill the base
                                    ' label, and once with the tax-included price for the total.
                                    ' TC_total then counts time steps within one visit, not days.
                                    ' For example, step 30 from 09:00 to 10:30 gives 3 steps, and
                                    ' at 1,000 each that is 3,000.
                                    Calc金額(st, ed_time, hc_201910.金額_本体, hc.料金計算単位, hc.刻み単位, TK_1回, TC_1回)
                                    .lbl料金本体._My文字列 = Format(TK_1回, "##,##0")
                                    Calc金額(st, ed_time, hc.金額, hc.料金計算単位, hc.刻み単位, TK_total, TC_total)
                                    .lbl料金._My文字列 = Format(TK_total, "##,##0")
                                    TK = hc.金額

                                Case "3" '一時金
                                    TC_total = TC
                                    ' The lump sum is read from the tax-included label that was
                                    ' filled from the base box above.
                                    TK = FCLib.fc.ToInt(Replace(.lbl料金._My文字列, ",", ""), True)

                            End Select

                            .lbl料金本体.Refresh()
                            .lbl料金.Refresh()

                        Else


                            Select Case 単価計算単位

                                Case "1"
                                    TC_total = TC
                                    .lbl料金._My文字列 = Format(hc.金額, "##,##0")
                                    TK = hc.金額

                                Case "2" '一回ごと
                                    Calc金額(st, ed_time, hc.金額, hc.料金計算単位, hc.刻み単位, TK_total, TC_total)
                                    .lbl料金._My文字列 = Format(TK_total, "##,##0")
                                    TK = hc.金額

                                Case "3" '一時金
                                    TC_total = TC
                                    TK = FCLib.fc.ToInt(Replace(.num単価.TextBox1.Text.Trim, ",", ""), True)

                            End Select

                            .lbl料金.Refresh()

                        End If

                        If isNullInt(TK_total) = False Then '課金コードによっては、料金がNULLになるため。
                            ' The formula multiplies the unit price by TC_total. For "1" and "3"
                            ' that is the day count; for "2" it is the step count.
                            .lbl料金計算式.Text = "(料金単価：" & Format(TK, "##,##0") & "円×" & TC_total & " = " & Format(TK * TC_total, "##,##0") & "円)"
                        End If

                    End If

                End If

                ' The currency unit shows the master's tax class at or after the cutoff month, and
                ' tax-included otherwise.
                If 請求年月 >= CStr(201910) Then
                    .lbl料金単位.Text = "円 （" & hc_201910.税区分 & "）"
                Else
                    .lbl料金単位.Text = "円 （税込み）"
                End If

                ' Only lump sums keep prices in the schedule. At or after the cutoff month, the
                ' base amount comes from the box and the tax-included amount from getTaxPrice.
                ' Before it, only the tax-included price is stored. 初期表示処理 reads these values back
                ' when the unit is "3".
                If 単価計算単位 = "3" Then
                    If 請求年月 >= CStr(201910) Then             '消費税-2019'
                        tej._s単価本体 = Replace(.num単価本体.TextBox1.Text.Trim, ",", "")
                        tej._s単価 = getTaxPrice(tej._s単価本体, hc_201910.税区分)
                    Else
                        tej._s単価本体 = Nothing
                        tej._s単価 = Replace(.num単価.TextBox1.Text.Trim, ",", "")
                    End If
                Else
                    tej._s単価本体 = Nothing
                    tej._s単価 = Nothing
                End If

                ' Switches which price controls are visible, using the unit just taken from the
                ' master.
                chgDisplay(単価計算単位, 請求年月)


            End If

        End With

        ' Clearing the flag here also clears it for InvokeScreen2Data when that method is the
        ' caller. That is why InvokeScreen2Data raises it again right after calling this method.
        mIsScreen2Dataの処理中 = False

    End Sub

    ''' <summary>
    ''' At or after the cutoff month, a lump sum shows the editable base box, while other units show
    ''' the base label. The tax-included label is always shown and the older price box is hidden.
    ''' Before the cutoff, the base controls are hidden and a lump sum swaps the tax-included label
    ''' for the editable older price box.
    ''' </summary>
    Private Sub chgDisplay(ptn As String, YM As String)

        With クライアントForm

            If YM >= CStr(201910) Then
                Select Case ptn
                    Case "3"    '一時金
                        .lbl料金本体.Visible = False
                        .num単価本体.Visible = True
                    Case Else
                        .lbl料金本体.Visible = True
                        .num単価本体.Visible = False
                End Select
                .lbl料金単位本体.Visible = True
                .lbl料金.Visible = True
                .num単価.Visible = False
            Else
                .lbl料金本体.Visible = False
                .num単価本体.Visible = False
                .lbl料金単位本体.Visible = False

                Select Case ptn
                    Case "3"        '一時金
                        .lbl料金.Visible = False
                        .num単価.Visible = True
                    Case Else
                        .lbl料金.Visible = True
                        .num単価.Visible = False
                End Select
            End If

        End With

    End Sub

    ''' <summary>
    ''' Chooses the master from the month of the start time rather than the billing month, then
    ''' delegates to the overload below using that master's price, unit and step.
    ''' </summary>
    Public Shared Sub Calc金額(stTime As DateTime, edTime As DateTime, i保険外サービスコード As String,
                                                      ByRef o金額 As Integer, ByRef o回数 As Integer)
        Dim rc As cデータ_登録_保険外サービスBase
        Dim 請求年月 = stTime.ToString("yyyyMM")

        If 請求年月 >= CStr(201910) Then
            rc = mCashManager.Get保険外サービス情報_201910(i保険外サービスコード)
        Else
            rc = mCashManager.Get保険外サービス情報(i保険外サービスコード)
        End If

        Calc金額(stTime, edTime, rc.金額, rc.料金計算単位, rc.刻み単位, o金額, o回数)

    End Sub

    ''' <summary>
    ''' The defaults are amount 0 and count 1. Unit "2" needs both times; if either is null it
    ''' returns those defaults. Units "1" and "3" return the unit price with count 1, and any other
    ''' unit returns 0 and 1.
    ''' </summary>
    Public Shared Sub Calc金額(stTime As DateTime, edTime As DateTime, i単価 As Integer, i料金計算単位 As String, i刻み単位 As String,
                                                      ByRef o金額 As Integer, ByRef o回数 As Integer)

        o金額 = 0
        o回数 = 1
        Select Case Mid(i料金計算単位, 1, 1)
            Case "2" '一回ごと
                If isNullDate(stTime) OrElse isNullDate(edTime) Then
                    Exit Sub
                End If
                ' Minutes are divided by the step and truncated. For example, 09:00 to 09:50 with
                ' step 15 gives 50/15 = 3.33, so 3 steps. A step other than 10, 15, 30 or 60
                ' leaves the count as raw minutes. A negative span truncates toward zero.
                Dim tc As Long = DateDiff(DateInterval.Minute, stTime, edTime)
                If 10 = ToInt(i刻み単位) Then
                    tc = Fix(tc / 10)
                ElseIf 15 = ToInt(i刻み単位) Then
                    tc = Fix(tc / 15)
                ElseIf 30 = ToInt(i刻み単位) Then
                    tc = Fix(tc / 30)
                ElseIf 60 = ToInt(i刻み単位) Then
                    tc = Fix(tc / 60)
                End If
                o回数 = tc
                o金額 = i単価 * o回数

            Case "1" 'ある一定の期間ずっと(月間・時間無しは吹き出しにて、金額は１になっている)
                o金額 = i単価
            Case "3" '一時金
                o金額 = i単価

        End Select

    End Sub

    ''' <summary>
    ''' The re-entry guard returns True at once while a refresh is running. Otherwise the method
    ''' runs the base refresh, copies the form state into the schedule, refreshes the labels and
    ''' rebuilds the schedule. It returns True on every path, and the base result rc is not passed
    ''' on.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean

        If mIsScreen2Dataの処理中 Then
            Return True
        End If
        mIsScreen2Dataの処理中 = True

        Dim rc As Boolean = MyBase.InvokeScreen2Data()

        Dim sch As c月間スケジュール99_保険外

        Dim st As String = ""
        Dim ed As String = ""
        Dim timecntV2 As Integer = 0
        Dim st_day As Integer = 0
        Dim st_time As String = ""
        Dim st_duplicate As String = ""
        Dim ps_Status As String = "1.なし"
        Dim ps_isDup As String = "1.なし"
        Dim hokengaiJigyosyoName As String = ""

        sch = mData.スケジュールデータ

        Dim KCODE As String = ""
        Dim KNAME As String = ""

        With クライアントForm

            ' OK is disabled at the start of every refresh; nothing in this class enables it
            ' again.
            .btnOK.Enabled = False

            If .radio指定あり.Checked Then ''20111112追加
                ps_Status = "2.あり"
            End If

            '時間重複あり
            If .chk時間重複.Checked Then
                ps_isDup = "2.あり"
            End If

            If IsDate(.time開始時間.Text) Then
                ' Times are only taken when "specified" is checked. Otherwise st and ed stay
                ' empty, and the schedule's stored times are left untouched.
                If Mid(ps_Status, 1, 1) = "2" Then ''「あわせる」クリックされる前に月間表示（時間空のとき）
                    st = Trim(画面_text開始時間.Text)
                End If
            End If
            If IsDate(.time終了時間.Text) Then
                If Mid(ps_Status, 1, 1) = "2" Then
                    ed = 画面_text終了時間.Text
                End If
            End If

            ' The provider name typed into the history combo is copied into the schedule on every
            ' refresh.
            hokengaiJigyosyoName = .hist保険外事業所名._Myデータ取得または設定

        End With

        With sch

            ._s有無_時間指定 = ps_Status
            ._s有無_時間重複チェック = ps_isDup
            .保険外事業所名 = hokengaiJigyosyoName

            'ad start time
            If st <> "" Then
                ' The date comes from the calendar's default year, month and day, combined with
                ' the typed start time.
                .サービス開始_日時 = DateJp.CDate(
                                DateSerial(
                                    d日付関係.西暦Y_Int(クライアントForm.dateカレンダー._Myデフォルト年月), d日付関係.西暦M_Int(クライアントForm.dateカレンダー._Myデフォルト年月), クライアントForm.dateカレンダー._Myデフォルト日付) _
                                & " " & st)
            End If
            'ad end time
            If ed <> "" Then
                .サービス終了_日時 = DateJp.CDate(
                                DateSerial(
                                    d日付関係.西暦Y_Int(クライアントForm.dateカレンダー._Myデフォルト年月), d日付関係.西暦M_Int(クライアントForm.dateカレンダー._Myデフォルト年月), クライアントForm.dateカレンダー._Myデフォルト日付) _
                                & " " & ed)
            End If
            ' KCODE is never changed, so the service code is set to an empty string on every
            ' refresh.
            .サービスコード = KCODE

            ' This call clears the guard at its end, so the guard is raised again on the next line
            ' before the schedule is rebuilt.
            setコードと名称コントロール()

            mIsScreen2Dataの処理中 = True

            'タイトル設定
            Dim SType As String = ""

            Select Case SType
                Case ""

                Case Else
                    .ErrMsg = SType
                    With クライアントForm
                        .lblMsg.Text = SType
                        .lbl単位数.Text = ""
                        .picタイトル.Refresh()
                    End With
                    mIsScreen2Dataの処理中 = False

                    Return True

            End Select

            ' The per-step schedule flag is True when the time flag begins with "1", meaning no
            ' time is specified.
            .Is保険外_一回単位_スケジュール = (Mid(._s有無_時間指定, 1, 1) = "1")

            ' The base method returns a new schedule object, which replaces the one held in mData.
            ' The local sch still refers to the earlier object.
            mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()

        End With
        mIsScreen2Dataの処理中 = False

        Return True

    End Function

    ''' <summary>
    ''' Handles checkbox, radio, price-box and provider-name changes, and is ignored while a refresh
    ''' is running. Unit "2" forces time specification, unless records lock the dates. The time
    ''' boxes are then enabled or cleared to match the radio, and a full refresh follows.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As System.EventArgs)

        If mIsScreen2Dataの処理中 Then
            Exit Sub
        End If

        Dim t As f吹き出し_99_保険外 = Me.クライアントForm
        Dim sch As c月間スケジュール99_保険外

        sch = mData.スケジュールデータ

        With t

            If Mid(sch._sサービス単位, 1, 1) = "2" Then

                .radio指定なし.Enabled = False
                ' When records lock the dates, "specified" is unchecked here instead of being
                ' forced on.
                .radio指定あり.Checked = Not mIs記録による日付Disable

            Else
                .radio指定なし.Enabled = Not mIs記録による日付Disable
            End If

            If .radio指定なし.Checked Then
                .time開始時間.Enabled = False
                .time終了時間.Enabled = False
                .chk時間重複.Enabled = False
                .time開始時間.Text = ""
                .time終了時間.Text = ""

            Else

                .time開始時間.Enabled = Not mIs記録による日付Disable
                .time終了時間.Enabled = Not mIs記録による日付Disable
                '20110722追加↓
                If Run.MinorNo <> en.タブシート_番号.実績管理_アサインPro実績 Then
                    .chk時間重複.Enabled = True
                End If


            End If

        End With

        InvokeScreen2Data()

    End Sub

    ''' <summary>
    ''' Radio, checkbox, price and provider-name changes share one handler. The time boxes use
    ''' separate handlers that only refresh once the text parses as a time, so half-typed input does
    ''' not trigger a recalculation.
    ''' </summary>
    Private Sub AddHandler_Sub()

        'On文に対する動き
        AddHandler クライアントForm.chk時間重複.CheckedChanged, New EventHandler(AddressOf クライアントForm_Value_Changed)
        AddHandler クライアントForm.radio指定あり.CheckedChanged, New EventHandler(AddressOf クライアントForm_Value_Changed)
        AddHandler クライアントForm.radio指定なし.CheckedChanged, New EventHandler(AddressOf クライアントForm_Value_Changed)
        AddHandler クライアントForm.time開始時間.TextBox1.TextChanged, New EventHandler(AddressOf クライアントForm_開始時間_TextChanged)
        AddHandler クライアントForm.time終了時間.TextBox1.TextChanged, New EventHandler(AddressOf クライアントForm_終了時間_TextChanged)
        AddHandler クライアントForm.num単価.TextBox1.TextChanged, New EventHandler(AddressOf クライアントForm_Value_Changed)
        AddHandler クライアントForm.num単価本体.TextBox1.TextChanged, New EventHandler(AddressOf クライアントForm_Value_Changed)
        AddHandler クライアントForm.hist保険外事業所名._MyTextChanged, New MyHistoryCombo._MyTextChangedEventHandler(AddressOf クライアントForm_Value_Changed)

    End Sub

    ''' <summary>
    ''' There is no guard check here; the re-entry guard inside InvokeScreen2Data covers refreshes
    ''' that are already running.
    ''' </summary>
    Private Sub クライアントForm_開始時間_TextChanged(sender As Object, e As System.EventArgs)

        If IsDate(クライアントForm.time開始時間.Text) Then
            InvokeScreen2Data()
        End If

    End Sub

    Private Sub クライアントForm_終了時間_TextChanged(sender As Object, e As System.EventArgs)

        If IsDate(クライアントForm.time終了時間.Text) Then
            InvokeScreen2Data()
        End If

    End Sub

    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        ' The base calendar handling runs first. The refresh is skipped if a refresh is already
        ' running.
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)

        If mIsScreen2Dataの処理中 Then
            Exit Sub
        End If

        InvokeScreen2Data()

    End Sub

    ''' <summary>
    ''' Applies only to day-service-style services. The clicked day number is taken from the button
    ''' text, and the click is cancelled with a message when a closing record exists for that day.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付_クリック前(sender As MyButton, ByRef isCancel As Boolean)

        Dim sch As c月間スケジュール99_保険外 = mData.スケジュールデータ
        Dim 請求年月 = mData.請求_利用者情報.請求年月_月初.ToString("yyyyMM")
        Dim hc As cデータ_登録_保険外サービスBase = get保険外サービス(sch.保険外コード, 請求年月)

        If Not hc.通所日付別で表示対象とする Then
            Exit Sub
        End If

        Dim d = ToInt(sender._My文字列)

        '「〆（中止）」、「〆」が記録されている場合
        If m記録_〆 IsNot Nothing Then
            If m記録_〆(d) IsNot Nothing Then
                MsgBox(String.Format("{0}日は「〆({1})」記録があるのでクリックできません。", d, m記録_〆(d)._p記録区分.ToString),
                       MsgBoxStyle.Exclamation)
                isCancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs before a service in the list is applied. The key comes from the list that matches the
    ''' billing month, and an empty key or empty charge code lets the click through.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

        Dim 請求年月 As String = mData.請求_利用者情報.請求年月_月初.ToString("yyyyMM")
        Dim 更新キー As String = ""
        If 請求年月 >= CStr(201910) Then
            更新キー = m保険外サービスリスト.クリックされようとしている保険外サービスKey
        Else
            更新キー = m旧保険外サービスリスト.クリックされようとしている保険外サービスKey
        End If

        If 更新キー <> "" Then

            Dim hc As cデータ_登録_保険外サービスBase = get保険外サービス(get保険外コード(更新キー, 請求年月), 請求年月)
            If hc.課金コード <> "" Then
                If hc.通所日付別で表示対象とする Then
                    ' Checks every selected day up to the last day of the billing month against
                    ' the closing records.
                    For d = 1 To d日付関係.日付D_Int(請求_利用者情報.請求年月_月末)
                        If クライアントForm.dateカレンダー._My選択日リスト(d) Then
                            Dim sd As DateTime = d日付関係.西暦YMD_Date日指定(請求_利用者情報.請求年月_月初, d)

                            Dim r_〆 As cデータ_サービス開始終了記録 = 請求_利用者情報.f_Findサービス〆記録(sd)

                            If r_〆 IsNot Nothing Then
                                Dim lsch As c月間スケジュール99_保険外 = mData.スケジュールデータ
                                ' Choosing the same service code again is allowed. Only a switch
                                ' to a different day-service-style service is blocked on a closed
                                ' day.
                                If lsch.保険外コード <> hc.課金コード Then
                                    MsgBox(
                                        String.Format(
                                            "「〆({0})」記録があるので、通所日付別「{2}」は選択できません。({1})",
                                            en.サービス開始終了記録.終了.ToString, d日付関係.和暦MD(sd), hc.課金名称), MsgBoxStyle.Exclamation)
                                    isCancel = True
                                    Exit Sub

                                End If
                            End If
                        End If

                    Next

                End If

                ' Outside 居宅支援モード, services with the special provider key are rejected.
                If Is居宅支援モード Then

                Else
                    If hc.FK_サービス事業者 = "000000000000_0" Then

                        MsgBox("居宅支援モード以外で、この保険外サービス（" & hc.課金名称 & "）は指定できません")
                        isCancel = True

                    Else
                        'なにもしない
                    End If
                End If

            Else

            End If

        Else


        End If

    End Sub

    ''' <summary>
    ''' Applies the chosen service. It sets the code, clears the provider name and refreshes, then
    ''' adjusts the provider combo and the time radios for the new service, and finally moves focus
    ''' to the background.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)


        Dim 請求年月 As String = mData.請求_利用者情報.請求年月_月初.ToString("yyyyMM")
        Dim sch As c月間スケジュール99_保険外 = mData.スケジュールデータ
        sch.保険外コード = get保険外コード(PK_Key, 請求年月)
        ' The combo handler is removed while the provider name is cleared and the screen
        ' refreshed, so that clearing does not fire クライアントForm_Value_Changed. A new delegate to
        ' the same method compares equal, so removing it this way works.
        RemoveHandler クライアントForm.hist保険外事業所名._MyTextChanged, New MyHistoryCombo._MyTextChangedEventHandler(AddressOf クライアントForm_Value_Changed)
        スケジュール_請求_基本().保険外事業所名 = ""
        setコードと名称コントロール()
        InvokeScreen2Data()
        AddHandler クライアントForm.hist保険外事業所名._MyTextChanged, New MyHistoryCombo._MyTextChangedEventHandler(AddressOf クライアントForm_Value_Changed)
        ' sch is the object captured before InvokeScreen2Data replaced the schedule, but it still
        ' holds the code set above.
        Dim hc As cデータ_登録_保険外サービスBase = get保険外サービス(sch.保険外コード, 請求年月)

        With クライアントForm
            '介護予防のみ事業所の場合、提供者名を入力可能にする
            If hc.FK_サービス事業者 = "000000000000_0" Then
                .lbl提供者.Text = "提供者："
                .hist保険外事業所名.Visible = True
            Else
                .hist保険外事業所名.Visible = False
            End If

            .lbl通所日付別コメント.Visible = False
            .radio指定なし.Enabled = True

            ' Day-service-style services force "specified" and disable "not specified".
            If hc.通所日付別で表示対象とする Then

                .lbl通所日付別コメント.Visible = True
                .radio指定あり.Checked = True
                .radio指定なし.Enabled = False

            End If

        End With

        画面_base背景.Focus()

    End Sub

    'カスタマイズ内の動きはすべてここはサボる.(通常作りと動きを合わせないといけない場合は別途要対応)
    Public Overrides Sub btnOK_Click_Extra()

        クライアントForm.hist保険外事業所名._Myデータ保存("")

    End Sub

#Region "保険外サービス共通処理"

    ''' <summary>
    ''' Picks the master by comparing yyyyMM strings. For example, "201909" is below the cutoff and
    ''' reads the older master.
    ''' </summary>
    Private Function get保険外サービス(cd As String, YM As String) As cデータ_登録_保険外サービスBase

        If YM >= CStr(201910) Then
            get保険外サービス = mCashManager.Get保険外サービス情報_201910(cd)
        Else
            get保険外サービス = mCashManager.Get保険外サービス情報(cd)
        End If

    End Function

    ''' <summary>
    ''' Converts a list update key into a service code, using the master that matches the month.
    ''' </summary>
    Private Function get保険外コード(cd As String, YM As String) As String

        If YM >= CStr(201910) Then
            Return mCashManager.Get保険外サービスコード_From更新キー_201910(cd)
        Else
            Return mCashManager.Get保険外サービスコード_From更新キー(cd)
        End If

    End Function

    ''' <summary>
    ''' Parses the base amount with Integer.TryParse. If the text does not parse (for example empty,
    ''' decimal or containing thousands separators), the tax-included label is cleared.
    ''' </summary>
    Private Sub Fill税込金額(txt本体金額 As FirstCareV5.MyNumeric, txt税込金額 As My3Dパネル, 税区分 As String)

        Dim pp As Integer

        If Integer.TryParse(txt本体金額.Text, pp) Then
            txt税込金額._My文字列 = Format(CType(getTaxPrice(CType(pp, String), 税区分), Integer), "##,##0")

        Else
            txt税込金額._My文字列 = ""

        End If

    End Sub

    ''' <summary>
    ''' "課税" and "軽減税率" delegate to the tax calculators in the initial-value data. "非課税" and "対象外"
    ''' return the amount unchanged. An unknown tax class or an unparsable price returns an empty
    ''' string.
    ''' </summary>
    Private Function getTaxPrice(price As String, 税区分 As String) As String

        Dim pp As Integer
        If Integer.TryParse(price, pp) Then

            Select Case 税区分
                Case "課税"
                    Return mCashManager.m初期値情報.Calc税込金額(pp)
                Case "軽減税率"
                    Return mCashManager.m初期値情報.Calc軽減税込金額(pp)
                Case "非課税", "対象外"
                    Return pp

            End Select
        Else

        End If

        Return ""

    End Function

#End Region


End Class
