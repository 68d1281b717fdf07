' Drives the monthly short-stay daily-living schedule popup. The constructor seeds per-day care
' levels and per-day individual function training days, the overridden 画面_ properties hand this
' form's controls to the shared base class, and 初期表示処理 fills the controls from the stored
' schedule. Control changes go through クライアントForm_Value_Changed or the calendar handlers into
' InvokeScreen2Data, which writes the control state back into the schedule as strings whose first
' character carries the code, then asks the base class to rebuild the schedule and its units. The
' flag mIsScreen2Dataの処理中 starts True, is cleared at the end of 初期表示処理, and is set again around
' programmatic control changes so handlers do not react to them. Office defaults captured after an
' office is chosen are compared with user choices to show mismatch warnings.
Imports FCLib

Public Class c吹き出し_月間_21_短期生活
    Inherits c吹き出し_画面_共通

    ''' <summary>
    ''' The popup form whose controls this class reads and writes; it is created in the constructor
    ''' and released by クライアントForm_Nothing.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_21_短期生活
    Public mData As c吹き出し_データ_共通

    ''' <summary>
    ''' Care level per day of the month, indexed 1 to 31 by day number; index 0 is unused.
    ''' </summary>
    Private m要介護度リスト(31) As String

    ''' <summary>
    ''' Day flags taken from the provision form and passed to 初期表示_共通; sized 0 to 31 in the
    ''' constructor.
    ''' </summary>
    Private m提供票日付リスト() As Boolean
    ''' <summary>
    ''' Selected days for individual function training, indexed 1 to 31; shown in MyCalendar1 and
    ''' read back through its selection list.
    ''' </summary>
    Private m個別機能訓練用日付リスト(31) As Boolean
    ''' <summary>
    ''' Re-entry guard shared by every handler in this class. It starts True so nothing recalculates
    ''' while the form is being built and filled.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True

    ''' <summary>
    ''' Office defaults captured when an office is applied; the change handlers compare their first
    ''' character with the user's choice to decide whether to warn.
    ''' </summary>
    Private m機能訓練体制_デフォルト値 As String
    Private m看護体制_加算ⅠⅢ As String
    Private m看護体制_加算ⅡⅣ As String
    Private m個別機能訓練加算_デフォルト値 As String
    Private m医療連携強化加算_デフォルト値 As String
    Private m共生型_デフォルト値 As String
    Private m利用定員_デフォルト値 As String

    ''' <summary>
    ''' Builds the form, wires its events and data, then copies the day lists it needs; no control
    ''' is filled here, that waits for 初期表示処理.
    ''' </summary>
    Sub New(ByRef iスケジュールデータ As c月間スケジュール21_短期生活, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean)

        ' The first two characters of the service kind are passed on to the office list.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_21_短期生活
        ' The previous current form is kept in Run.SaveクライアントForm before this form takes its
        ' place.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        ' Handlers are attached before mData exists; クライアントForm_Value_Changed and the all-days
        ' handler return at once while the guard flag is still True.
        Call AddHandler_Sub()

        ' The data object receives the control list, the user info and the schedule; the last
        ' argument is Nothing.
        mData = New c吹き出し_データ_共通(CreateControlList, riyosyaInf, iスケジュールデータ, Nothing)

        ReDim m提供票日付リスト(31)
        ' With no provision list, every flag stays False and the calendar is not enabled here.
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = True
            ' Copies from day 1 up to and including the first True day; for example with True on
            ' days 5, 10 and 20, days 1 to 5 are copied and day 5 is True.
            For i = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                If i提供票_日付リスト(i) Then Exit For
            Next
            ' Copies from day 31 down to and including the last True day; in the same example days
            ' 31 to 20 are copied, while day 10 keeps its default False.
            For i = 31 To 1 Step -1
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                If i提供票_日付リスト(i) Then Exit For
            Next
        End If

        For i = 1 To 31
            m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next

        ' A stored day string takes precedence; otherwise the day flags are derived from the
        ' service range and the single on/off addition value.
        If iスケジュールデータ._s個別機能訓練_日付リスト <> "" Then
            For i As Integer = 1 To 31
                ' Day d sits at character d + 1 because the string starts with one leading
                ' placeholder; " 1.1" gives day 1 True, day 2 False, day 3 True.
                m個別機能訓練用日付リスト(i) = ("1" = Mid(iスケジュールデータ._s個別機能訓練_日付リスト, i + 1, 1))
            Next
        Else
            ' The start and end day numbers are used directly as indexes into the day array.
            Dim s As Integer = fc.d日付関係.日付D_Int(iスケジュールデータ.サービス開始_日時)
            Dim e As Integer = fc.d日付関係.日付D_Int(iスケジュールデータ.サービス終了_日時)
            Dim i As Integer
            ' For example, start day 3, end day 5 and an addition value starting with "2" mark
            ' days 3, 4 and 5 True; any other value marks them False.
            For i = s To e
                m個別機能訓練用日付リスト(i) = ("2" = Mid(iスケジュールデータ._s個別機能訓練加算, 1, 1))
            Next
        End If

    End Sub


    '================================================================================
    '   クライアントフォーム関連　
    '================================================================================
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

    ''' <summary>
    ''' This form has no start or end time controls, so both time properties return Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_text開始時間 As MyTime
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text終了時間 As MyTime
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl時間間隔 As Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl開始日 As My3Dパネル
        Get
            Return クライアントForm.lbl期間_開始日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl終了日 As My3Dパネル
        Get
            Return クライアントForm.lbl期間_終了日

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

    '---------------------
    Public Overrides ReadOnly Property 画面_送迎加算_送迎 As RadioButton
        Get
            Return クライアントForm.radio送迎_送迎
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_送迎加算_迎えのみ As RadioButton
        Get
            Return クライアントForm.radio送迎_迎えのみ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_送迎加算_送りのみ As RadioButton
        Get
            Return クライアントForm.radio送迎_送りのみ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_送迎加算_なし As RadioButton
        Get
            Return クライアントForm.radio送迎_なし
        End Get
    End Property

    '---------------------
    Public Overrides ReadOnly Property 画面_短期_認知症緊急対応加算 As CheckBox
        Get
            Return クライアントForm.chk認知症行動心理症状緊急対応加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算 As CheckBox
        Get
            Return クライアントForm.chk若年性認知症ケア加算
        End Get
    End Property

    '---------------------
    Public Overrides ReadOnly Property 画面_減算指定_なし As RadioButton
        Get
            Return クライアントForm.radio減算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_定員超過 As RadioButton
        Get
            Return クライアントForm.radio減算_定員超過
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_職員欠員 As RadioButton
        Get
            Return クライアントForm.radio減算_職員欠員
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_短期_居住の種類 As ComboBox
        Get
            Return クライアントForm.cmb居住の種類
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_ユニットケア未体制 As CheckBox
        Get
            Return クライアントForm.chkユニットケア体制未整備
        End Get
    End Property
    ''' <summary>
    ''' The generic night-shift condition properties map onto this form's RadioButton5 and
    ''' RadioButton2.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_短期_夜勤職員の勤務条件_基準型 As RadioButton
        Get
            Return クライアントForm.RadioButton5
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_夜勤職員の勤務条件_減算型 As RadioButton
        Get
            Return クライアントForm.RadioButton2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_30日超スケジュール As CheckBox
        Get
            Return クライアントForm.chk30日超過スケジュール
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
        Get
            Return クライアントForm.Panel5
        End Get
    End Property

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

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ As RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As RadioButton
        Get
            Return クライアントForm.RadioButton11
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As RadioButton
        Get
            Return クライアントForm.RadioButton10
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.RadioButton9
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As RadioButton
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

    Public Overrides ReadOnly Property 画面_短期_認知症専門ケア加算_なし As RadioButton
        Get
            Return クライアントForm.rb認知症専門ケア加算_1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_短期_認知症専門ケア加算_Ⅰ As RadioButton
        Get
            Return クライアントForm.rb認知症専門ケア加算_2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_短期_認知症専門ケア加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.rb認知症専門ケア加算_3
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


    Public Overrides ReadOnly Property 画面_btn短期系_療養食加算回数設定 As Button
        Get
            Return クライアントForm.btn療養食回数設定
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl短期系_療養食加算回数 As Label
        Get
            Return クライアントForm.lbl療養食_回数
        End Get
    End Property


    ''' <summary>
    ''' Weekly data has no weekday on this screen, so Nothing is returned.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' Builds a fresh schedule object for the given service range from the values stored in mData,
    ''' using the given office cache and the current care and staff-improvement additions.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim ret As c月間スケジュール21_短期生活 = Nothing

        Dim data As c月間スケジュール21_短期生活 = mData.スケジュールデータ
        ' The care level is looked up by the start day only; 初期表示処理 keeps the range inside one
        ' care level so this value covers the whole stay.
        Dim s要介護度 As String = m要介護度リスト(fc.d日付関係.日付D_Int(サービス開始日時))

        ret = New c月間スケジュール21_短期生活(fc.ToInt(data.サービス種類, False), True, data.更新キー, jjV2, mData.請求_利用者情報.公費リスト, サービス開始日時, サービス終了日時,
                                             s要介護度, data._s居住の種類, data._s機能訓練, data._s在宅中重度者受入, data._s療養食, data._s送迎, data._s看護体制加算ⅠorⅢ, data._s看護体制加算ⅡorⅣ, data._s夜勤職員配置加算, data._s認知症行動心理症状緊急対応, data._s有無_30日超過, data.対象_XX_減算指定, data._s夜勤勤務条件基準外, data._sユニットケア体制未整備, data.対象_XX_サービス提供体制強化, data.Is若年性認知症利用者受入加算, data._s緊急短期入所受入加算, data._s個別機能訓練加算, data._s個別機能訓練_日付リスト, data._s医療連携強化加算, data._s長期利用減算, 加算_介護職員処遇改善加算, data._s認知症専門ケア加算, data._s生活相談員配置等加算, data._s生活機能向上連携加算, data._s共生型, data._s療養食_日付リスト, data._s定員数区分, 加算_介護職員等特定処遇改善加算, Nothing)
        Return ret
    End Function

    ''' <summary>
    ''' Controls are initialised and the calendar shown before 初期表示処理 fills them with the schedule's
    ''' values.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            'データセット
            InitContorols()
            .dateカレンダー.Visible = True
        End With
        初期表示処理()
    End Sub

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
    ''' Besides the two shared staff-improvement checks, a nursing system setting that converts to 3
    ''' on either axis requires a capacity band to be stored.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        '必須、文字列の長さ、整合性等のチェック
        If is介護職員処遇改善加算_算定値_未設定() Then Return False
        If is介護職員等特定処遇改善加算_算定要件NG() Then Return False

        With DirectCast(mData.スケジュールデータ, c月間スケジュール21_短期生活)
            ' The value checked here is the one InvokeScreen2Data last wrote, not the current
            ' control state.
            If fc.ToInt(._s看護体制加算ⅠorⅢ, False) = 3 OrElse fc.ToInt(._s看護体制加算ⅡorⅣ, False) = 3 Then
                '利用定員のチェック
                If String.IsNullOrEmpty(._s定員数区分) Then
                    ShowMsg("「看護体制加算」が「Ⅲ」または「Ⅳ」の場合、「利用定員」を選択してください", MsgBoxStyle.OkOnly)
                    Return False
                End If
            End If
        End With

        Return True    'エラーなしの場合
    End Function

    ''' <summary>
    ''' Collects mismatches between this schedule and the office properties in errItems; the result
    ''' is False when at least one mismatch is found.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        Dim ret = True

        With DirectCast(mData.スケジュールデータ, c月間スケジュール21_短期生活)
            With iキャッシュ_データ
                Dim s減算指定 As String = "減算指定"

                ' An office whose function-training system starts with "1" conflicts with the box
                ' being checked on the form.
                If "1" = Mid(.詳細_短期生活_機能訓練体制, 1, 1) Then
                    If クライアントForm.chk機能訓練体制加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("機能訓練体制", "なし"))
                        ret = False
                    End If
                End If

            End With
        End With
        Return ret
    End Function


    ''' <summary>
    ''' Fills the controls from the stored schedule, then clears the guard flag and runs one full
    ''' recalculation; it is called once from クライアントForm_Myプログラム開始.
    ''' </summary>
    Sub 初期表示処理()
        With クライアントForm
            Dim data As c月間スケジュール21_短期生活 = mData.スケジュールデータ
            ' A null start or end date becomes 0, which fails the positive-day test below and
            ' skips the care level check.
            Dim sKaishi As Integer = CInt(IIf(mAdo.isNullDate(data.サービス開始_日時), 0, fc.d日付関係.日付D_Int(data.サービス開始_日時)))
            Dim sSyuryo As Integer = CInt(IIf(mAdo.isNullDate(data.サービス終了_日時), 0, fc.d日付関係.日付D_Int(data.サービス終了_日時)))
            ' When the care level on the end day differs from the start day, the end date is
            ' pulled back so the whole stay shares one care level.
            If 0 < sKaishi AndAlso 0 < sSyuryo AndAlso sKaishi < sSyuryo Then
                If m要介護度リスト(sKaishi) <> m要介護度リスト(sSyuryo) Then
                    ' Scans forward to the first day whose level differs; for example start 10,
                    ' end 15 and a change on day 13 moves the end to day 12.
                    For d As Integer = sKaishi + 1 To sSyuryo
                        If m要介護度リスト(sKaishi) <> m要介護度リスト(d) Then
                            ' The new end is built from the start date with day d - 1, the last
                            ' day still on the starting care level.
                            Dim 日付 As Date = fc.d日付関係.西暦YMD_Date日指定(data.サービス開始_日時, d - 1)
                            MsgBox(fc.d日付関係.和暦MD(data.サービス終了_日時, False) & "は、要介護度がことなるので、終了日付を" & fc.d日付関係.和暦MD(日付, False) & "に変更しました")
                            ' The new end is set to 23:59:59 so the whole last day stays inside
                            ' the range.
                            data.サービス終了_日時 = DateJp.CDate(fc.d日付関係.西暦YMD(日付) & " 23:59:59")
                            Exit For
                        End If
                    Next
                End If
            End If

            ' The guard flag is still True here, so the office call only stores the default fields
            ' and returns before touching any control.
            If String.Empty <> data.FK_事業所 Then
                Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(data.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
            End If

            ' Stored strings begin with a code digit; "2" means the addition is on, and any other
            ' value leaves the box unchecked.
            .chk在宅中重度者受入加算.Checked = "2" = Mid(data._s在宅中重度者受入, 1, 1)
            .chk機能訓練体制加算.Checked = "2" = Mid(data._s機能訓練, 1, 1)
            ' For each radio group, codes 2 and 3 select the matching button and anything else
            ' falls back to the first button.
            Select Case fc.ToInt(data._s看護体制加算ⅠorⅢ, False)
                Case 2 : .rb看護体制加算ⅠⅢ_2.Checked = True
                Case 3 : .rb看護体制加算ⅠⅢ_3.Checked = True
                Case Else : .rb看護体制加算ⅠⅢ_1.Checked = True
            End Select
            Select Case fc.ToInt(data._s看護体制加算ⅡorⅣ, False)
                Case 2 : .rb看護体制加算ⅡⅣ_2.Checked = True
                Case 3 : .rb看護体制加算ⅡⅣ_3.Checked = True
                Case Else : .rb看護体制加算ⅡⅣ_1.Checked = True
            End Select
            .chk緊急短期入所受入加算.Checked = "2" = Mid(data._s緊急短期入所受入加算, 1, 1)
            ' These three boxes are set through cVal.ToCheckBox_あり from their stored strings.
            cVal.ToCheckBox_あり(.chk医療連携強化加算, data._s医療連携強化加算)
            cVal.ToCheckBox_あり(.chk長期利用減算, data._s長期利用減算)
            cVal.ToCheckBox_あり(.chk共生型, data._s共生型)
            Select Case fc.ToInt(data._s夜勤職員配置加算, False)
                Case 2 : .rb夜勤職員配置加算_2.Checked = True
                Case 3 : .rb夜勤職員配置加算_3.Checked = True
                Case Else : .rb夜勤職員配置加算_1.Checked = True
            End Select

            ' The capacity panel only applies when either nursing option 3 is selected; otherwise
            ' both capacity buttons are cleared.
            If .rb看護体制加算ⅠⅢ_3.Checked OrElse .rb看護体制加算ⅡⅣ_3.Checked Then
                .pnl利用定員.Enabled = True
                Select Case fc.ToInt(data._s定員数区分, False)
                    Case 1 : .rb利用定員_1.Checked = True
                    Case 2 : .rb利用定員_2.Checked = True
                End Select
            Else
                .pnl利用定員.Enabled = False
                .rb利用定員_1.Checked = False
                .rb利用定員_2.Checked = False
            End If
            初期表示_共通(m提供票日付リスト)
        End With

        ' Handlers start reacting only from here, after every control holds its stored value.
        mIsScreen2Dataの処理中 = False

        ' Multi-day selection is turned on before the training calendar is filled.
        With クライアントForm.MyCalendar1
            ._MyIs日付複数選択可 = True
        End With
        show個別機能訓練_カレンダー()

        ' One recalculation brings the stored strings, the rebuilt schedule and the units in line
        ' with the freshly filled controls.
        InvokeScreen2Data()
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Copies the control state into the schedule and rebuilds it; the guard flag makes nested
    ''' calls from control events return True at once.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean

        If mIsScreen2Dataの処理中 Then Return True
        mIsScreen2Dataの処理中 = True

        ' The base class runs first, before this screen's own values are written.
        Call MyBase.InvokeScreen2Data()

        Dim errMsg As String = ""

        Dim sサービスコード As String = ""

        ' Each value starts as the off option and is replaced when its control is on; the leading
        ' digit is what 初期表示処理 and IsDataOK read back.
        Dim w在宅中重度者受入加算 As String = "1.対応不可"
        Dim w機能訓練体制加算 As String = "1.なし"
        Dim w看護体制加算ⅠorⅢ As String = "1.なし"
        Dim w看護体制加算ⅡorⅣ As String = "1.なし"
        Dim w緊急短期入所受入加算 As String = "1.対応不可"
        Dim w医療連携強化加算 As String = "1.なし"
        Dim w長期利用減算 As String = "1.なし"
        Dim w夜勤職員配置加算 As String = "1.なし"
        Dim w共生型 As String = "1.なし"
        ' The capacity band stays empty when neither capacity button is checked.
        Dim w定員数区分 As String = ""

        Dim i個別機能訓練加算() As Boolean

        Dim i利用加算等 As c月間スケジュール21_短期生活 = mData.スケジュールデータ

        With クライアントForm
            .btnOK.Enabled = False      'エラーメッセージが消えるまでOKボタン不可

            If .chk在宅中重度者受入加算.Checked Then w在宅中重度者受入加算 = "2.対応可"
            If .chk機能訓練体制加算.Checked Then w機能訓練体制加算 = "2.あり"
            If .rb看護体制加算ⅠⅢ_2.Checked Then
                w看護体制加算ⅠorⅢ = "2.Ⅰ"
            ElseIf .rb看護体制加算ⅠⅢ_3.Checked Then
                w看護体制加算ⅠorⅢ = "3.Ⅲ"
            End If
            If .rb看護体制加算ⅡⅣ_2.Checked Then
                w看護体制加算ⅡorⅣ = "2.Ⅱ"
            ElseIf .rb看護体制加算ⅡⅣ_3.Checked Then
                w看護体制加算ⅡorⅣ = "3.Ⅳ"
            End If
            If .chk緊急短期入所受入加算.Checked Then w緊急短期入所受入加算 = "2.対応可"
            If .chk医療連携強化加算.Checked Then w医療連携強化加算 = "2.あり"
            If .chk長期利用減算.Checked Then w長期利用減算 = "2.あり"
            If .chk共生型.Checked Then w共生型 = "2.あり"
            If .rb夜勤職員配置加算_2.Checked Then
                w夜勤職員配置加算 = "2.加算Ⅰ・Ⅱ"
            ElseIf .rb夜勤職員配置加算_3.Checked Then
                w夜勤職員配置加算 = "3.加算Ⅲ・Ⅳ"
            End If
            If .rb利用定員_1.Checked Then
                w定員数区分 = "1.29人以下"
            ElseIf .rb利用定員_2.Checked Then
                w定員数区分 = "2.30人以上50人以下"
            End If

            ' Training days are taken from the calendar control's selection, so changes to
            ' m個別機能訓練用日付リスト reach the data only after show個別機能訓練_カレンダー has pushed them to the
            ' calendar.
            i個別機能訓練加算 = .MyCalendar1._My選択日リスト

        End With


        'チェックエラー以外の値を設定する
        With i利用加算等
            ' These fields are overwritten on every call, so the stored schedule always mirrors
            ' the form.
            ._s在宅中重度者受入 = w在宅中重度者受入加算
            ._s機能訓練 = w機能訓練体制加算
            ._s看護体制加算ⅠorⅢ = w看護体制加算ⅠorⅢ
            ._s看護体制加算ⅡorⅣ = w看護体制加算ⅡorⅣ
            ._s定員数区分 = w定員数区分
            ._s緊急短期入所受入加算 = w緊急短期入所受入加算
            ._s医療連携強化加算 = w医療連携強化加算
            ._s長期利用減算 = w長期利用減算
            ._s夜勤職員配置加算 = w夜勤職員配置加算
            ._s共生型 = w共生型

            ' The string is rebuilt from a single leading space plus one character per day; days 2
            ' and 3 selected give " .11" followed by 28 dots.
            ._s個別機能訓練_日付リスト = " "
            For i As Integer = 1 To 31
                If i個別機能訓練加算(i) Then
                    ._s個別機能訓練_日付リスト &= "1"
                Else
                    ._s個別機能訓練_日付リスト &= "."
                End If
            Next
            ' The on/off addition is "2.あり" when at least one day is marked "1".
            ._s個別機能訓練加算 = If(._s個別機能訓練_日付リスト.IndexOf("1") >= 0, "2.あり", "1.なし")
            ' The service code is cleared here; the rebuild below is left to look it up again.
            .サービスコード = sサービスコード
        End With
        'サービスコード検索と単位数計算

        If errMsg <> "" Then
            ' With a message, the units label is blanked and the title redrawn instead of
            ' rebuilding the schedule.
            i利用加算等.ErrMsg = errMsg
            With クライアントForm
                .lblMsg.Text = errMsg
                .lbl単位数.Text = ""
                .picタイトル.Refresh()
            End With

        Else

            ' The rebuilt schedule replaces mData.スケジュールデータ, so i利用加算等 no longer refers to the
            ' current data after this line.
            mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()   'エラーチェックOK時
        End If

        ' The flag is cleared so later control events can recalculate again.
        mIsScreen2Dataの処理中 = False

        Return True

    End Function
    ''' <summary>
    ''' After the base OK handling, training days outside the service range are replaced by "." so
    ''' that only in-range days are saved.
    ''' </summary>
    Public Overrides Sub btnOK_Click_Extra()
        Call MyBase.btnOK_Click_Extra()

        With DirectCast(mData.スケジュールデータ, c月間スケジュール21_短期生活)
            Dim total = " "
            For d = 1 To 31
                ' For example, a stored " 11111" followed by dots with a range of days 3 to 5
                ' becomes " ..111" followed by 26 dots.
                If fc.d日付関係.日付D_Int(.サービス開始_日時) <= d AndAlso d <= fc.d日付関係.日付D_Int(.サービス終了_日時) Then
                    total &= Mid(._s個別機能訓練_日付リスト, d + 1, 1)
                Else
                    total &= "."
                End If
            Next
            ._s個別機能訓練_日付リスト = total
        End With
    End Sub

    ''' <summary>
    ''' Always stores the office defaults; it updates controls only when not called during a
    ''' recalculation or the initial display.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)

        Dim intサービス種類 As Integer = mData.スケジュールデータ.intサービス種類
        ' The billing month is passed to the helper lookups that return the function training,
        ' individual training and medical cooperation defaults.
        Dim s請求年月 As Integer = fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初)

        m機能訓練体制_デフォルト値 = jjV2.f_Get事象優先_事業所体制_短期生活_機能訓練体制(intサービス種類, s請求年月)
        m看護体制_加算ⅠⅢ = jjV2.詳細_短期生活_看護体制加算Ⅰ又はⅢ
        m看護体制_加算ⅡⅣ = jjV2.詳細_短期生活_看護体制加算Ⅱ又はⅣ
        m個別機能訓練加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_短期生活_個別機能訓練加算(intサービス種類, s請求年月)
        m医療連携強化加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_短期生活_医療連携強化加算(intサービス種類, s請求年月)
        m共生型_デフォルト値 = jjV2.詳細_短期生活_共生型サービス_短期
        m利用定員_デフォルト値 = jjV2.詳細_短期生活_定員数区分

        ' During 初期表示処理 the flag is still True, so the stored schedule values are kept and only
        ' the defaults are remembered.
        If mIsScreen2Dataの処理中 Then Exit Sub

        With クライアントForm
            ' The flag is saved and forced True so the control changes below do not trigger
            ' warnings or recalculation; it is restored at the end.
            Dim org_mIsScreen2Dataの処理中 = mIsScreen2Dataの処理中
            mIsScreen2Dataの処理中 = True
            Dim is介護保険施設か As Boolean
            ' The residence check needs a selected residence type; with none selected it is
            ' skipped.
            If .cmb居住の種類.SelectedItem IsNot Nothing Then
                Dim 施設区分 = fc.ToInt(事業所情報デフォルト値_施設区分, False)
                Dim w居住 As Integer
                Dim w居住_内部キー As String = DirectCast(.cmb居住の種類.SelectedItem, cComboData).内部キー
                w居住 = fc.ToInt(w居住_内部キー, False)

                ' Facility classes 3 and 4 count as care insurance facilities.
                is介護保険施設か = If(施設区分 = 3 OrElse 施設区分 = 4, True, False)

                ' Only classes 2 and 4 are checked: class 4 warns for residence 1 or 2, class 2
                ' warns for residence 3 or 4, and every other pair jumps past the message.
                If 施設区分 = 2 OrElse 施設区分 = 4 Then
                    '居住区分
                    '1:単独型ユニット型小規模～、2:併設型ユニット型小規模～、3:単独型短期入所生活介護費(Ⅰ)、4:併設型短期入所生活介護費(Ⅰ)
                    If (w居住 = 1 OrElse w居住 = 2) AndAlso is介護保険施設か = True Then
                    ElseIf (w居住 = 3 OrElse w居住 = 4) AndAlso is介護保険施設か = False Then
                    Else
                        GoTo L_居住の種類確認後
                    End If
                    ShowMsg(String.Format("事業所情報の「施設等の区分({0})」と異なる「居住の種類({1})」が選択されています", 事業所情報デフォルト値_施設区分, w居住_内部キー), MsgBoxStyle.OkOnly)
L_居住の種類確認後:
                End If
            End If
            ' The function training box is on only when the default converts to 2.
            .chk機能訓練体制加算.Checked = (2 = fc.ToInt(m機能訓練体制_デフォルト値, False))
            ' Nursing defaults other than 2 or 3 leave the current radio selection unchanged.
            Select Case fc.ToInt(m看護体制_加算ⅠⅢ, False)
                Case 2 : .rb看護体制加算ⅠⅢ_2.Checked = True
                Case 3 : .rb看護体制加算ⅠⅢ_3.Checked = True
            End Select
            Select Case fc.ToInt(m看護体制_加算ⅡⅣ, False)
                Case 2 : .rb看護体制加算ⅡⅣ_2.Checked = True
                Case 3 : .rb看護体制加算ⅡⅣ_3.Checked = True
            End Select

            ' Capacity buttons are cleared first so a default that is neither 1 nor 2 leaves both
            ' unchecked.
            If .rb看護体制加算ⅠⅢ_3.Checked OrElse .rb看護体制加算ⅡⅣ_3.Checked Then
                .pnl利用定員.Enabled = True
                .rb利用定員_1.Checked = False
                .rb利用定員_2.Checked = False
                Select Case fc.ToInt(m利用定員_デフォルト値, False)
                    Case 1 : .rb利用定員_1.Checked = True
                    Case 2 : .rb利用定員_2.Checked = True
                End Select
            Else
                .pnl利用定員.Enabled = False
                .rb利用定員_1.Checked = False
                .rb利用定員_2.Checked = False
            End If

            ' When the office default for individual training is none, all training days are
            ' cleared and the all-days box unchecked; otherwise the days are kept.
            If Not cVal.Isなし(m個別機能訓練加算_デフォルト値) Then GoTo L_個別機能訓練加算の事業所デフォルト無し
            For i As Integer = 1 To 31
                m個別機能訓練用日付リスト(i) = False
            Next
            .chk期間内を全て加算.Checked = False
            show個別機能訓練_カレンダー()

L_個別機能訓練加算の事業所デフォルト無し:
            ' The medical cooperation box is updated from its default only when cVal.Isなし reports
            ' True for it.
            If cVal.Isなし(m医療連携強化加算_デフォルト値) Then
                cVal.ToCheckBox_あり(.chk医療連携強化加算, m医療連携強化加算_デフォルト値)
            End If
            ' Night staff defaults come from the base class value, and codes other than 2 or 3
            ' keep the current button.
            .chk共生型.Checked = (2 = fc.ToInt(m共生型_デフォルト値, False))
            Select Case fc.ToInt(事業所情報デフォルト値_夜勤職員配置加算, False)
                Case 2 : .rb夜勤職員配置加算_2.Checked = True
                Case 3 : .rb夜勤職員配置加算_3.Checked = True
            End Select

            ' Restoring the saved value rather than False keeps an outer caller's guard intact.
            mIsScreen2Dataの処理中 = org_mIsScreen2Dataの処理中
        End With
    End Sub

    '--------------------------------------------------------------------------------
    'イベントのコードに対応する処理　ここから
    '--------------------------------------------------------------------------------
    Private Sub クライアントForm_Value_Changed(sender As System.Object, e As System.EventArgs)

        ' Ignores events raised while the code itself is changing controls.
        If mIsScreen2Dataの処理中 Then Exit Sub

        With クライアントForm

            ' Warnings are shown only when the chosen value differs from the office default and an
            ' office is set on the schedule; the value is kept either way.
            If sender.Equals(.chk機能訓練体制加算) Then
                If .chk機能訓練体制加算.Checked AndAlso "2" <> Mid(m機能訓練体制_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「機能訓練指導体制(" & m機能訓練体制_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            ' Only the button that was just checked is compared; when neither branch matches, the
            ' warning is skipped by jumping to the label.
            If sender.Equals(.rb看護体制加算ⅠⅢ_2) AndAlso .rb看護体制加算ⅠⅢ_2.Checked AndAlso "2" <> Mid(m看護体制_加算ⅠⅢ, 1, 1) Then
            ElseIf sender.Equals(.rb看護体制加算ⅠⅢ_3) AndAlso .rb看護体制加算ⅠⅢ_3.Checked AndAlso "3" <> Mid(m看護体制_加算ⅠⅢ, 1, 1) Then
            Else
                GoTo L_看護体制加算ⅠⅢ確認後
            End If
            If "" <> mData.スケジュールデータ.FK_事業所 Then
                ShowMsg("事業所情報の「看護体制加算Ⅰ・Ⅲ(" & m看護体制_加算ⅠⅢ & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
            End If
L_看護体制加算ⅠⅢ確認後:
            If sender.Equals(.rb看護体制加算ⅡⅣ_2) AndAlso .rb看護体制加算ⅡⅣ_2.Checked AndAlso "2" <> Mid(m看護体制_加算ⅡⅣ, 1, 1) Then
            ElseIf sender.Equals(.rb看護体制加算ⅡⅣ_3) AndAlso .rb看護体制加算ⅡⅣ_3.Checked AndAlso "3" <> Mid(m看護体制_加算ⅡⅣ, 1, 1) Then
            Else
                GoTo L_看護体制加算ⅡⅣ確認後
            End If
            If "" <> mData.スケジュールデータ.FK_事業所 Then
                ShowMsg("事業所情報の「看護体制加算Ⅱ・Ⅳ(" & m看護体制_加算ⅡⅣ & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
            End If

L_看護体制加算ⅡⅣ確認後:
            ' The capacity panel follows the nursing buttons on every event; leaving option 3
            ' clears both capacity buttons.
            If .rb看護体制加算ⅠⅢ_3.Checked OrElse .rb看護体制加算ⅡⅣ_3.Checked Then
                .pnl利用定員.Enabled = True

            Else
                .pnl利用定員.Enabled = False
                .rb利用定員_1.Checked = False
                .rb利用定員_2.Checked = False
            End If

            If sender.Equals(.chk医療連携強化加算) Then
                If .chk医療連携強化加算.Checked AndAlso "2" <> Mid(m医療連携強化加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「" & .chk医療連携強化加算.Text & "(" & m医療連携強化加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

            ' These additions cannot be claimed together: the box just checked is unchecked again,
            ' which raises CheckedChanged and re-enters this handler with the box already off.
            If sender.Equals(クライアントForm.chk緊急短期入所受入加算) Then
                If クライアントForm.chk緊急短期入所受入加算.Checked Then
                    If クライアントForm.chk認知症行動心理症状緊急対応加算.Checked Then
                        MsgBox("認知症行動・心理症状緊急対応加算と、緊急短期入所受入加算は、同時には算定できません。")
                        クライアントForm.chk緊急短期入所受入加算.Checked = False
                    End If
                End If
            End If

            ' The dementia emergency addition is refused if either the emergency acceptance or the
            ' young-onset dementia addition is already checked.
            If sender.Equals(クライアントForm.chk認知症行動心理症状緊急対応加算) Then
                If クライアントForm.chk認知症行動心理症状緊急対応加算.Checked Then
                    If クライアントForm.chk緊急短期入所受入加算.Checked Then
                        MsgBox("緊急短期入所受入加算と、認知症行動・心理症状緊急対応加算は、同時には算定できません。")
                        クライアントForm.chk認知症行動心理症状緊急対応加算.Checked = False
                    End If
                    If クライアントForm.chk若年性認知症ケア加算.Checked Then
                        MsgBox("若年性認知症利用者受入加算加算と、認知症行動・心理症状緊急対応加算は、同時には算定できません。")
                        クライアントForm.chk認知症行動心理症状緊急対応加算.Checked = False
                    End If
                End If
            End If
            If sender.Equals(クライアントForm.chk若年性認知症ケア加算) Then
                If クライアントForm.chk若年性認知症ケア加算.Checked Then
                    If クライアントForm.chk認知症行動心理症状緊急対応加算.Checked Then
                        MsgBox("認知症行動・心理症状緊急対応加算と、若年性認知症利用者受入加算は、同時には算定できません。")
                        クライアントForm.chk若年性認知症ケア加算.Checked = False
                    End If
                End If
            End If
            If sender.Equals(.chk共生型) Then
                If .chk共生型.Checked AndAlso "2" <> Mid(m共生型_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「共生型サービスの提供(" & m共生型_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            If sender.Equals(.rb夜勤職員配置加算_2) Then
                If .rb夜勤職員配置加算_2.Checked AndAlso "2" <> Mid(事業所情報デフォルト値_夜勤職員配置加算, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「夜勤職員配置加算(" & 事業所情報デフォルト値_夜勤職員配置加算 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If

            End If
            If sender.Equals(.rb夜勤職員配置加算_3) Then
                If .rb夜勤職員配置加算_3.Checked AndAlso "3" <> Mid(事業所情報デフォルト値_夜勤職員配置加算, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「夜勤職員配置加算(" & 事業所情報デフォルト値_夜勤職員配置加算 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            ' Same pattern as the nursing checks: a checked capacity button that differs from the
            ' office default leads to the warning.
            If sender.Equals(.rb利用定員_1) AndAlso .rb利用定員_1.Checked AndAlso "1" <> Mid(m利用定員_デフォルト値, 1, 1) Then
            ElseIf sender.Equals(.rb利用定員_2) AndAlso .rb利用定員_2.Checked AndAlso "2" <> Mid(m利用定員_デフォルト値, 1, 1) Then
            Else
                GoTo L_利用定員確認後
            End If

            If "" <> mData.スケジュールデータ.FK_事業所 Then
                ShowMsg("事業所情報の「利用定員(" & m利用定員_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
            End If
L_利用定員確認後:
            ' Checking the over-30-days box also checks the long-term reduction box, with the
            ' guard set so that change does not recalculate on its own.
            If sender.Equals(画面_短期_30日超スケジュール) AndAlso 画面_短期_30日超スケジュール.Checked Then
                mIsScreen2Dataの処理中 = True
                クライアントForm.chk長期利用減算.Checked = True
                mIsScreen2Dataの処理中 = False
            End If
        End With

        ' Every change that passes the guard ends with a recalculation and an office list refresh.
        InvokeScreen2Data()
        m事業所リスト.RefreshJigyosyoList()
    End Sub


    ''' <summary>
    ''' Wires the addition controls to クライアントForm_Value_Changed; the training calendar and its
    ''' all-days box have their own handlers.
    ''' </summary>
    Private Sub AddHandler_Sub()

        With クライアントForm
            AddHandler .chk在宅中重度者受入加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk機能訓練体制加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .rb看護体制加算ⅠⅢ_1.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb看護体制加算ⅠⅢ_2.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb看護体制加算ⅠⅢ_3.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb看護体制加算ⅡⅣ_1.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb看護体制加算ⅡⅣ_2.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb看護体制加算ⅡⅣ_3.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .chk緊急短期入所受入加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .chk認知症行動心理症状緊急対応加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk若年性認知症ケア加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk医療連携強化加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk長期利用減算.CheckedChanged, AddressOf クライアントForm_Value_Changed

            ' Clicks on the training calendar update only the training days, not the service
            ' range.
            AddHandler .MyCalendar1._MyClick, AddressOf クライアントForm_MyCalendar_Click
            AddHandler .chk期間内を全て加算.CheckedChanged, AddressOf クライアントForm_個別機能訓練_期間内全て加算

            AddHandler .chk30日超過スケジュール.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .rb夜勤職員配置加算_1.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb夜勤職員配置加算_2.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb夜勤職員配置加算_3.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .chk共生型.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .rb利用定員_1.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb利用定員_2.CheckedChanged, AddressOf クライアントForm_Value_Changed
        End With
    End Sub

    ''' <summary>
    ''' Time changes are passed to the base class first and then trigger a recalculation unless the
    ''' guard is set.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 Then Exit Sub
        InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' A click on the main calendar can change the service range, so after the base handling the
    ''' schedule is recalculated and the training calendar redrawn.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)

        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If mIsScreen2Dataの処理中 Then Exit Sub

        InvokeScreen2Data()
        ' Redrawing after the recalculation uses the updated start and end dates.
        show個別機能訓練_カレンダー()

    End Sub

    ''' <summary>
    ''' Records the clicked day's selection, warns when an office is set and its default is not "2",
    ''' then recalculates.
    ''' </summary>
    Private Sub クライアントForm_MyCalendar_Click(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        ' The clicked date gives the day index into the 1 to 31 training array.
        Dim d = fc.d日付関係.西暦D_Int(clickDate)
        m個別機能訓練用日付リスト(d) = sender._My選択日リスト(d)
        If "" <> mData.スケジュールデータ.FK_事業所 Then
            If "2" <> Mid(m個別機能訓練加算_デフォルト値, 1, 1) Then
                If m個別機能訓練用日付リスト(d) Then
                    ShowMsg("事業所情報の「" & クライアントForm.GroupBox3.Text & "(" & m個別機能訓練加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                End If
            End If
        End If

        ' Unlike the other handlers, the stored day is updated even while the guard is set; only
        ' the recalculation is skipped.
        If Not mIsScreen2Dataの処理中 Then
            InvokeScreen2Data()
        End If

    End Sub

    Private Sub クライアントForm_個別機能訓練_期間内全て加算(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 Then Exit Sub
        ' Unchecking the box does nothing; the days already marked stay marked.
        If Not DirectCast(sender, CheckBox).Checked Then
            Exit Sub
        End If

        ' Both dates must be set because they give the day range to mark.
        If mAdo.isNullDate(mData.スケジュールデータ.サービス開始_日時) OrElse mAdo.isNullDate(mData.スケジュールデータ.サービス終了_日時) Then
            MsgBox("開始日と終了日を設定してください")
        Else
            Dim start = fc.d日付関係.日付D_Int(mData.スケジュールデータ.サービス開始_日時)
            Dim ends = fc.d日付関係.日付D_Int(mData.スケジュールデータ.サービス終了_日時)
            ' For example, a range of days 4 to 8 marks days 4, 5, 6, 7 and 8, leaving other days
            ' as they were.
            For d = start To ends
                m個別機能訓練用日付リスト(d) = True
            Next
            show個別機能訓練_カレンダー()

            If "" <> mData.スケジュールデータ.FK_事業所 Then
                If "2" <> Mid(m個別機能訓練加算_デフォルト値, 1, 1) Then
                    ShowMsg("事業所情報の「" & クライアントForm.GroupBox3.Text & "(" & m個別機能訓練加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                End If
            End If
            InvokeScreen2Data()
        End If
    End Sub

    ''' <summary>
    ''' Pushes the training days and the in-range day list into MyCalendar1 and sets the month it
    ''' shows.
    ''' </summary>
    Private Sub show個別機能訓練_カレンダー()
        Dim data As c月間スケジュール21_短期生活 = mData.スケジュールデータ

        With クライアントForm.MyCalendar1
            ' Days inside the service range are set True in this list, which is handed to the
            ' calendar as its _My無効日付リスト.
            Dim reday(31) As Boolean
            ' With either date missing, every day stays False and the training days are left as
            ' they are.
            If Not mAdo.isNullDate(data.サービス開始_日時) AndAlso Not mAdo.isNullDate(data.サービス終了_日時) Then
                For d As Integer = 1 To 31
                    If fc.d日付関係.日付D_Int(data.サービス開始_日時) <= d AndAlso d <= fc.d日付関係.日付D_Int(data.サービス終了_日時) Then
                        reday(d) = True
                    ElseIf "1" = Mid(data._s個別機能訓練_日付リスト, d + 1, 1) Then
                        m個別機能訓練用日付リスト(d) = True
                    Else
                        m個別機能訓練用日付リスト(d) = False
                    End If
                Next
            End If

            ._My無効日付リスト = reday
            ' The calendar shows the billing month from the user information.
            ._Myデフォルト年月 = 請求_利用者情報.請求年月_月初

            ' The training day array itself is handed to the calendar as its selection list.
            ._My選択日リスト = m個別機能訓練用日付リスト
        End With
    End Sub
End Class
