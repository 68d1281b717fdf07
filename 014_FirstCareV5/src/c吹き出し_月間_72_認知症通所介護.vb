' Backs the balloon editor for one dementia day-care schedule entry: it wraps an f吹き出し_72_認知症通所介護
' form, exposes its controls to the shared base class, and keeps the schedule object in mData in
' step with the screen. Construction loads the service records, the per-day care levels and any
' allowed-days list; クライアントForm_Myプログラム開始 then runs 初期表示処理, which fills the check boxes and clears
' the busy flag. After that, every checkbox, time or calendar change runs InvokeScreen2Data, which
' writes the boxes back into the schedule and rebuilds it unless an overlap message is found. The
' busy flag mIsScreen2Dataの処理中 stops these handlers from running again while a read is already in
' progress.
Option Strict Off
Option Explicit On

Imports FCLib

Public Class c吹き出し_月間_72_認知症通所介護
    Inherits c吹き出し_画面_共通
    Public WithEvents クライアントForm As f吹き出し_72_認知症通所介護
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Care level per day of month, filled for indexes 1 to 31 in the constructor; index 0 is never
    ''' written.
    ''' </summary>
    Private m要介護度リスト(31) As String
    Private m提供票日付リスト() As Boolean
    Private mIs新規スケジュール As Boolean
    ''' <summary>
    ''' Starts True so that control events raised while the form is built and first filled do not
    ''' run InvokeScreen2Data; 初期表示処理 clears it once the controls hold their first values.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True
    Private m開始時間_デフォルト値 As DateTime
    Private m終了時間_デフォルト値 As DateTime
    Private m時間延長体制_デフォルト値 As String
    Private m個別機能訓練_デフォルト値 As String
    Private m入浴介助_デフォルト値 As String
    Private m栄養マネジメント_デフォルト値 As String
    Private m口腔機能_デフォルト値 As String
    ''' <summary>
    ''' Filled ByRef by s_Check通所系_記録関連 and indexed by day of month; a non-Nothing entry blocks that
    ''' calendar day in クライアントForm_Clickカレンダー日付_クリック前.
    ''' </summary>
    Private m記録_〆() As cデータ_サービス開始終了記録
    Private m記録_入浴介助加算() As cデータ_入浴記録
    Private mIs記録による日付Disable As Boolean
    Private mIs記録による入浴介助加算Disable As Boolean
    Private m記録_機能訓練加算() As cデータ_機能訓練記録01_基本
    Private mIs記録による機能訓練加算Disable As Boolean

    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール72_認知症通所介護, _
                   ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean, ByVal is新規スケジュール As Boolean)

        ' The first two characters of the service type are the filter for which kind of provider
        ' the provider list shows.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)
        クライアントForm = New f吹き出し_72_認知症通所介護
        ' The form that was current is kept in SaveクライアントForm before this form is installed as
        ' Run.クライアントForm.
        SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        ' Handlers are attached here while the busy flag is still True, so the initial filling in
        ' 初期表示処理 does not trigger rebuilds.
        Call AddHandler_Sub()

        mData = New c吹き出し_データ_共通(MyBase.CreateControlList(), riyosyaInf, iスケジュールデータ, Nothing)
        Me.mIs新規スケジュール = is新規スケジュール

        ' The shared day-care helper fills the record arrays and the three disable flags through
        ' ByRef arguments; 初期表示処理 later turns those flags into disabled controls.
        c吹き出し_月間_15_通所介護.s_Check通所系_記録関連(riyosyaInf, i提供票_日付リスト, iスケジュールデータ.intサービス種類, iスケジュールデータ.サービス開始_日時, _
                                     m記録_〆, mIs記録による日付Disable, m記録_入浴介助加算, mIs記録による入浴介助加算Disable, m記録_機能訓練加算, mIs記録による機能訓練加算Disable, _
                                     Me.クライアントForm.dateカレンダー)

        ' Sized 0 to 31 so a day of month indexes it directly; when no list is passed every day
        ' stays False.
        ReDim m提供票日付リスト(31)
        If i提供票_日付リスト IsNot Nothing Then
            ' A supplied day list fixes the days, so the calendar cannot be changed by hand.
            Me.クライアントForm.dateカレンダー.Enabled = False
            For i As Integer = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next
        End If

        For i As Integer = 1 To 31
            m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next
    End Sub

    ''' <summary>
    ''' These overrides give the base class the controls of this form; base code reaches the screen
    ''' only through them.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_base背景() As System.Windows.Forms.PictureBox
        Get
            画面_base背景 = Me.クライアントForm.base背景
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_picタイトル() As System.Windows.Forms.PictureBox
        Get
            画面_picタイトル = Me.クライアントForm.picタイトル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル() As System.Windows.Forms.Label
        Get
            画面_lblサービス種類タイトル = Me.クライアントForm.lblサービス種類タイトル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_dateカレンダー() As MyCalendar
        Get
            画面_dateカレンダー = Me.クライアントForm.dateカレンダー
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text開始時間() As MyTime
        Get
            画面_text開始時間 = Me.クライアントForm.time開始時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text終了時間() As MyTime
        Get
            画面_text終了時間 = Me.クライアントForm.time終了時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl時間間隔() As System.Windows.Forms.Label
        Get
            画面_lbl時間間隔 = Me.クライアントForm.lblDuration
        End Get
    End Property

    ''' <summary>
    ''' This form has no start-date or end-date panel, so Nothing is returned to the base class, and
    ''' the same holds for the end date below.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl開始日() As My3Dパネル
        Get
            画面_lbl開始日 = Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl終了日() As My3Dパネル
        Get
            画面_lbl終了日 = Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lblMsg() As System.Windows.Forms.Label
        Get
            画面_lblMsg = Me.クライアントForm.lblMsg
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl単位数() As System.Windows.Forms.Label
        Get
            画面_lbl単位数 = Me.クライアントForm.lbl単位数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl事業所名称() As System.Windows.Forms.Label
        Get
            画面_lbl事業所名称 = Me.クライアントForm.lbl事業所名称
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_OK_ボタン() As System.Windows.Forms.Button
        Get
            画面_OK_ボタン = Me.クライアントForm.btnOK
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Cancel_ボタン() As System.Windows.Forms.Button
        Get
            画面_Cancel_ボタン = Me.クライアントForm.btnCancel
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_削除_ボタン() As System.Windows.Forms.Button
        Get
            画面_削除_ボタン = Me.クライアントForm.btn削除
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ツールチップ() As System.Windows.Forms.ToolTip
        Get
            画面_ツールチップ = Me.クライアントForm.ToolTip1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_同一建物居住減算() As System.Windows.Forms.CheckBox
        Get
            画面_同一建物居住減算 = Me.クライアントForm.chk同一建物減算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算() As System.Windows.Forms.CheckBox
        Get
            画面_若年性認知症利用者受入加算 = Me.クライアントForm.chk若年性認知症ケア加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_なし() As System.Windows.Forms.RadioButton
        Get
            画面_減算指定_なし = Me.クライアントForm.radio減算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_職員欠員() As System.Windows.Forms.RadioButton
        Get
            画面_減算指定_職員欠員 = Me.クライアントForm.radio減算_職員欠員
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_定員超過() As System.Windows.Forms.RadioButton
        Get
            画面_減算指定_定員超過 = Me.クライアントForm.radio減算_定員超過
        End Get
    End Property

    ''' <summary>
    ''' The numbered radio buttons are mapped here to the named service-provision levels, so the
    ''' base class never depends on the designer's names.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし() As System.Windows.Forms.RadioButton
        Get
            画面_サービス提供強化加算_なし = Me.クライアントForm.RadioButton395
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ() As System.Windows.Forms.RadioButton
        Get
            画面_サービス提供強化加算_Ⅰイ = Me.クライアントForm.RadioButton394
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ() As System.Windows.Forms.RadioButton
        Get
            画面_サービス提供強化加算_Ⅰロ = Me.クライアントForm.RadioButton393
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            画面_サービス提供強化加算_Ⅱ = Me.クライアントForm.RadioButton6
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域() As System.Windows.Forms.Panel
        Get
            画面_事業所提供地域 = Me.クライアントForm.Panel3
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし() As System.Windows.Forms.RadioButton
        Get
            画面_介護職員処遇改善加算_なし = Me.クライアントForm.RadioButton1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            画面_介護職員処遇改善加算_Ⅰ = Me.クライアントForm.RadioButton2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            画面_介護職員処遇改善加算_Ⅱ = Me.クライアントForm.RadioButton3
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ() As System.Windows.Forms.RadioButton
        Get
            画面_介護職員処遇改善加算_Ⅲ = Me.クライアントForm.RadioButton4
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ() As System.Windows.Forms.RadioButton
        Get
            画面_介護職員処遇改善加算_Ⅳ = Me.クライアントForm.RadioButton5
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As System.Windows.Forms.RadioButton
        Get
            画面_介護職員処遇改善加算_Ⅴ = Me.クライアントForm.rb処遇改善加算Ⅴ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし() As System.Windows.Forms.RadioButton
        Get
            画面_介護職員等特定処遇改善加算_なし = Me.クライアントForm.radio特定処遇改善加算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            画面_介護職員等特定処遇改善加算_Ⅰ = Me.クライアントForm.radio特定処遇改善加算_Ⅰ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            画面_介護職員等特定処遇改善加算_Ⅱ = Me.クライアントForm.radio特定処遇改善加算_Ⅱ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算() As System.Windows.Forms.Panel
        Get
            画面_介護職員等特定処遇改善加算 = Me.クライアントForm.pnl特定処遇改善加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_通所_送迎減算_なし() As System.Windows.Forms.RadioButton
        Get
            画面_通所_送迎減算_なし = Me.クライアントForm.radio送迎減算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_通所_送迎減算_送迎() As System.Windows.Forms.RadioButton
        Get
            画面_通所_送迎減算_送迎 = Me.クライアントForm.radio送迎減算_送迎
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_通所_送迎減算_迎えのみ() As System.Windows.Forms.RadioButton
        Get
            画面_通所_送迎減算_迎えのみ = Me.クライアントForm.radio送迎減算_迎えのみ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_通所_送迎減算_送りのみ() As System.Windows.Forms.RadioButton
        Get
            画面_通所_送迎減算_送りのみ = Me.クライアントForm.radio送迎減算_送りのみ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_生活機能向上連携加算() As System.Windows.Forms.CheckBox
        Get
            画面_生活機能向上連携加算 = Me.クライアントForm.chk生活機能向上連携加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_栄養スクリーニング加算() As System.Windows.Forms.CheckBox
        Get
            画面_栄養スクリーニング加算 = Me.クライアントForm.chk栄養スクリーニング加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_栄養スクリーニング前回算定年月() As System.Windows.Forms.Label
        Get
            画面_栄養スクリーニング前回算定年月 = Me.クライアントForm.lbl栄養スクリーニング前回算定年月
        End Get
    End Property

    ''' <summary>
    ''' The weekday text is read straight from the day-care schedule object for weekly data.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            週間データ用_曜日 = DirectCast(mData.スケジュールデータ, c月間スケジュール72_認知症通所介護)._週間データ用_曜日
        End Get
    End Property

    ''' <summary>
    ''' Builds a new schedule of the same type from the current schedule's flags and the base
    ''' class's addition values, with the given start and end times and provider cache.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As DateTime, ByVal サービス終了日時 As DateTime, ByVal jjV2 As cCashJigyosyo) As c請求_基本

        Dim a_tgtC72 As c月間スケジュール72_認知症通所介護 = Nothing
        Dim _yobi As String

        With DirectCast(mData.スケジュールデータ, c月間スケジュール72_認知症通所介護)
            ' The care level is taken for the day of the start date: a start on the 15th uses
            ' m要介護度リスト(15).
            _yobi = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))
            a_tgtC72 = New c月間スケジュール72_認知症通所介護(ToInt(.サービス種類, False), True, .更新キー, jjV2, mData.請求_利用者情報.公費リスト, _yobi, _
                                                            ._s有無_日常生活上の世話, サービス開始日時, サービス終了日時, .対象_XX_減算指定, ._s有無_入浴介助, ._s有無_個別機能訓練, ._s有無_栄養マネジメント, ._s有無_口腔機能向上, _
                                                            .対象_XX_サービス提供体制強化, .Is若年性認知症利用者受入加算, 加算_通所_送迎減算, 加算_介護職員処遇改善加算, 加算_生活機能向上連携加算, 加算_栄養スクリーニング加算, 加算_同一建物居住減算, PropRes.Selected利用者,
                                                            加算_介護職員等特定処遇改善加算, Nothing)
        End With

        Createサービス種類別スケジュール = a_tgtC72
    End Function

    ''' <summary>
    ''' InitContorols runs first, then the weekly or monthly setup, and only then 初期表示処理, because
    ''' the initial values need those controls to be ready.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With Me.クライアントForm
            Call Me.InitContorols()
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                Call Me.InitControls_週間()
            Else
                .dateカレンダー.Visible = True
            End If
        End With
        ' The busy flag is still True here; 初期表示処理 clears it.
        Call 初期表示処理()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本

        Getデータ_基本 = Me.mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form

        Getフォーム_クライアント = Me.クライアントForm
    End Function

    ''' <summary>
    ''' Returns False at the first failing addition check, so the second check is skipped when the
    ''' first one fails.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        IsDataOK = False
        If is介護職員処遇改善加算_算定値_未設定() Then Exit Function
        If is介護職員等特定処遇改善加算_算定要件NG() Then Exit Function

        IsDataOK = True
    End Function

    ''' <summary>
    ''' Collects one message for each addition box that is checked while the provider's setting
    ''' starts with "1". It goes through all four checks, so errItems can hold up to four entries
    ''' when it returns False.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        _Assert(Not iキャッシュ_データ Is Nothing, "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)
        Dim a_Name As String

        事業所情報_プロパティ_確認 = True

        a_Name = "減算指定"

        With DirectCast(Me.mData.スケジュールデータ, c月間スケジュール72_認知症通所介護)
            With iキャッシュ_データ
                ' Only the first character of the provider setting is tested, so "1" with any
                ' suffix counts as no such system.
                If "1" = Mid(.詳細_地域密着通所介護_機能訓練体制, 1, 1) Then
                    If クライアントForm.chk個別機能訓練加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("個別機能訓練体制", "なし"))
                        事業所情報_プロパティ_確認 = False
                    End If
                End If
                If "1" = Mid(.詳細_地域密着通所介護_入浴介助, 1, 1) Then
                    If クライアントForm.chk入浴介助加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("入浴介助体制", "なし"))
                        事業所情報_プロパティ_確認 = False
                    End If
                End If
                If "1" = Mid(.詳細_地域密着通所介護_栄養マネジメント体制, 1, 1) Then
                    If クライアントForm.chk栄養マネジメント加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("栄養改善体制", "なし"))
                        事業所情報_プロパティ_確認 = False
                    End If
                End If
                If "1" = Mid(.詳細_地域密着通所介護_口腔機能, 1, 1) Then
                    If クライアントForm.chk口腔機能向上加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("口腔機能向上体制", "なし"))
                        事業所情報_プロパティ_確認 = False
                    End If
                End If
            End With
        End With
    End Function

    ''' <summary>
    ''' Applies the provider defaults first, then overwrites the check boxes with the saved schedule
    ''' flags, so a saved entry shows what was stored and not the provider's defaults.
    ''' </summary>
    Sub 初期表示処理()

        Dim scs As c月間スケジュール72_認知症通所介護
        Dim jjV2 As cCashJigyosyo

        With Me.クライアントForm
            scs = DirectCast(mData.スケジュールデータ, c月間スケジュール72_認知症通所介護)
            ' With no provider key there is nothing to look up, and the stored default fields keep
            ' their previous values.
            If "" <> scs.FK_事業所 Then
                jjV2 = mCashManager.Get_サービス事業所情報_PK_Key(scs.FK_事業所)
                ' The busy flag is still True, so this call only records the provider defaults and
                ' leaves before changing any check box.
                Me.クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
            End If

            ' A stored flag whose first character is "2" ("2.あり" or "2.該当" as InvokeScreen2Data
            ' writes them) means the box is checked.
            .chk日常生活上の世話.Checked = ("2" = Mid(scs._s有無_日常生活上の世話, 1, 1))
            .chk個別機能訓練加算.Checked = ("2" = Mid(scs._s有無_個別機能訓練, 1, 1))
            .chk入浴介助加算.Checked = ("2" = Mid(scs._s有無_入浴介助, 1, 1))
            .chk栄養マネジメント加算.Checked = ("2" = Mid(scs._s有無_栄養マネジメント, 1, 1))
            .chk口腔機能向上加算.Checked = ("2" = Mid(scs._s有無_口腔機能向上, 1, 1))

            Call Me.初期表示_共通(m提供票日付リスト)

            ' The flag is cleared before the first read, because InvokeScreen2Data returns at once
            ' while it is True.
            Me.mIsScreen2Dataの処理中 = False
            Me.InvokeScreen2Data()

            ' Only a new entry in service-provision mode re-checks the daily-care box against the
            ' time span; saved entries keep their stored value.
            If Isサービス提供モード Then
                If mIs新規スケジュール Then
                    Call check日常生活上の世話()
                End If
            End If

            ' The disables come after the values are set, so boxes fixed by service records keep
            ' their loaded state but cannot be changed.
            .chk入浴介助加算.Enabled = Not Me.mIs記録による入浴介助加算Disable
            .chk個別機能訓練加算.Enabled = Not Me.mIs記録による機能訓練加算Disable
            .time開始時間.Enabled = Not Me.mIs記録による日付Disable
            .time終了時間.Enabled = Not Me.mIs記録による日付Disable
            .chk日常生活上の世話.Enabled = Not Me.mIs記録による日付Disable

        End With

        ' The provider list is refreshed last, after the schedule has been rebuilt from the
        ' screen.
        Call m事業所リスト.RefreshJigyosyoList()

    End Sub

    ''' <summary>
    ''' Writes the check boxes into the schedule and rebuilds it. It returns True without doing
    ''' anything when a read is already running, which stops loops when setting a box raises another
    ''' change event.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If Me.mIsScreen2Dataの処理中 Then Return True

        Me.mIsScreen2Dataの処理中 = True

        ' The base class reads the shared controls first; the service-specific flags are set after
        ' it.
        Call MyBase.InvokeScreen2Data()

        Dim jikan0_開始 As String = ""
        Dim jikan0_終了 As String = ""
        Dim jikan0_Value As String = ""
        Dim msg As String
        Dim w_加算_栄養改善加算 As String
        Dim w_加算_口腔機能向上加算 As String
        Dim w_加算_生活機能向上訓練加算_2 As String
        Dim サービスコード As String
        Dim w_加算_個別機能訓練加算 As String
        Dim w_加算_入浴加算 As String
        Dim w_加算_時間延長 As String
        Dim 新しい体制BS As String
        With DirectCast(Me.mData.スケジュールデータ, c月間スケジュール72_認知症通所介護)
            ' Every flag starts as its "1." value and becomes its "2." value only when its box is
            ' checked, so an unchecked box always clears the stored flag.
            w_加算_生活機能向上訓練加算_2 = "1.なし"
            w_加算_入浴加算 = "1.なし"
            w_加算_栄養改善加算 = "1.非該当"
            w_加算_口腔機能向上加算 = "1.非該当"
            w_加算_個別機能訓練加算 = "1.なし"
            w_加算_時間延長 = "1.なし"
            新しい体制BS = "1.なし"
            サービスコード = ""
            With Me.クライアントForm
                ' The OK button is disabled at the start of each read.
                .btnOK.Enabled = False
                If .chk日常生活上の世話.Checked Then
                    w_加算_生活機能向上訓練加算_2 = "2.あり"
                End If

                If .chk個別機能訓練加算.Checked Then
                    w_加算_個別機能訓練加算 = "2.あり"
                End If

                If .chk入浴介助加算.Checked Then
                    w_加算_入浴加算 = "2.あり"
                End If

                If .chk栄養マネジメント加算.Checked Then
                    w_加算_栄養改善加算 = "2.該当"
                End If
                If .chk口腔機能向上加算.Checked Then
                    w_加算_口腔機能向上加算 = "2.該当"
                End If

                If IsDate(.time開始時間.Text) Then
                    jikan0_開始 = 画面_text開始時間.Text
                End If
                If IsDate(.time終了時間.Text) Then
                    jikan0_終了 = 画面_text終了時間.Text
                End If

            End With

            ._s有無_日常生活上の世話 = w_加算_生活機能向上訓練加算_2
            ._s有無_個別機能訓練 = w_加算_個別機能訓練加算
            ._s有無_入浴介助 = w_加算_入浴加算
            ._s有無_栄養マネジメント = w_加算_栄養改善加算
            ._s有無_口腔機能向上 = w_加算_口腔機能向上加算


            '------------------------ 終了 -----------------------
            .サービスコード = サービスコード
            msg = ""

            If "" = msg Then
                ' A non-empty return from the overlap check is an error text; it is shown with a
                ' prefix and blocks the rebuild.
                msg = Is通所系スケジュールの時間重複チェックOK(Me.mData.スケジュールデータ.サービス種類, Me.mData.スケジュールデータ.FK_事業所, Me.mData.スケジュールデータ.サービス開始_日時, Me.mData.スケジュールデータ.サービス終了_日時)
                If "" <> msg Then
                    msg = "スケジュール重複あり - " & msg
                End If
            End If

            ' On error the units label is blanked and the title refreshed, and the schedule object
            ' is left as it was; otherwise it is replaced by the rebuilt one.
            If msg <> "" Then
                .ErrMsg = msg
                With クライアントForm
                    .lblMsg.Text = msg
                    .lbl単位数.Text = ""
                    .picタイトル.Refresh()
                End With
            Else
                Me.mData.スケジュールデータ = Me.クライアントForm_スケジュール再作成と単位数計算()
            End If
        End With

        ' The flag is cleared only at the end, so events raised while the schedule is rebuilt are
        ' ignored.
        Me.mIsScreen2Dataの処理中 = False

        Return True
    End Function

    ''' <summary>
    ''' After a provider is chosen the OK button waits: the next screen read enables it again when the
    ''' rebuilt schedule has no error message.
    ''' </summary>
    Private Sub InitしたらOKDisable(ByVal jjV2 As cCashJigyosyo)
        If Me.画面_OK_ボタン IsNot Nothing Then Me.画面_OK_ボタン.Enabled = False
    End Sub

    ''' <summary>
    ''' Stores the provider's time defaults and addition settings. When no read is running, it also
    ''' sets the addition check boxes and the default start and end times from them. During initial
    ''' display it stops once the defaults are stored.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Me.m開始時間_デフォルト値 = jjV2.詳細_地域密着通所介護_開始時間
        Me.m終了時間_デフォルト値 = jjV2.詳細_地域密着通所介護_終了時間
        Me.m時間延長体制_デフォルト値 = jjV2.詳細_地域密着通所介護_時間延長

        ' The OK button is disabled at once after a provider change, before any defaults are
        ' applied.
        Call InitしたらOKDisable(jjV2)

        Dim flg個別機能訓練加算_デフォルト As Boolean
        Dim flg入浴介助加算_デフォルト As Boolean
        Dim flg栄養改善加算_デフォルト As Boolean
        Dim flg口腔機能向上加算_デフォルト As Boolean
        Dim flg若年性認知症利用者受入加算_デフォルト As Boolean
        Dim flg自社サービス提供事業所 As Boolean

        With Me.クライアントForm
            With DirectCast(Me.mData.スケジュールデータ, c月間スケジュール72_認知症通所介護)

                Dim is更新前_初期加算表示無し As Boolean
                Dim org開始日時 As DateTime

                If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(ToInt(.サービス種類)) Then
                    If jjV2.PK_サービス事業者 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(ToInt(.サービス種類)) Then
                        '----------------------------------------------
                        org開始日時 = .サービス開始_日時
                        is更新前_初期加算表示無し = False
                        If データ_週間or月間 = en.吹き出し_週間or月間.週間 Or IsNull_YMD_WeekYMD(.サービス開始_日時) Then
                            'no action

                        ElseIf Not IsNull_YMD_WeekYMD(.サービス終了_日時) Then
                        Else
                            is更新前_初期加算表示無し = True
                            org開始日時 = mData.請求_利用者情報.請求年月_月初
                        End If
                    End If
                End If


                ' These stored defaults are also what クライアントForm_Value_Changed compares manual
                ' checks against when it shows its warnings.
                Me.m個別機能訓練_デフォルト値 = jjV2.詳細_地域密着通所介護_機能訓練体制
                Me.m入浴介助_デフォルト値 = jjV2.詳細_地域密着通所介護_入浴介助
                Me.m栄養マネジメント_デフォルト値 = jjV2.詳細_地域密着通所介護_栄養マネジメント体制
                Me.m口腔機能_デフォルト値 = jjV2.詳細_地域密着通所介護_口腔機能

                ' During initial display only the defaults are kept; 初期表示処理 then sets the boxes
                ' from the saved schedule.
                If Me.mIsScreen2Dataの処理中 Then Exit Sub

                Call check日常生活上の世話()

                flg自社サービス提供事業所 = mCashManager.mJisyaJoho.Is自社_サービス提供事業所(.intサービス種類, jjV2.PK_サービス事業者)
                ' A provider value of 2 or more turns the box on by default. In service-provision
                ' mode, or for an own provider, the initial-value setting must also be 2 or more.
                flg個別機能訓練加算_デフォルト = (2 <= ToInt(Me.m個別機能訓練_デフォルト値))
                If flg個別機能訓練加算_デフォルト Then
                    If FCLib.fc.Isサービス提供モード OrElse flg自社サービス提供事業所 Then
                        flg個別機能訓練加算_デフォルト = (2 <= mCashManager.m初期値情報.val対象_72_機能訓練)
                    End If
                End If
                ' Bathing, nutrition and oral function default on only when the provider value is
                ' exactly 2, and the same override from the initial-value setting applies to each
                ' of them.
                flg入浴介助加算_デフォルト = (2 = ToInt(Me.m入浴介助_デフォルト値))
                If flg入浴介助加算_デフォルト Then
                    If FCLib.fc.Isサービス提供モード OrElse flg自社サービス提供事業所 Then
                        flg入浴介助加算_デフォルト = (2 = mCashManager.m初期値情報.val対象_72_入浴)
                    End If

                End If
                flg栄養改善加算_デフォルト = (2 = ToInt(Me.m栄養マネジメント_デフォルト値))
                If flg栄養改善加算_デフォルト Then
                    If FCLib.fc.Isサービス提供モード OrElse flg自社サービス提供事業所 Then
                        flg栄養改善加算_デフォルト = (2 = mCashManager.m初期値情報.val対象_72_栄養改善加算)
                    End If

                End If
                flg口腔機能向上加算_デフォルト = (2 = ToInt(Me.m口腔機能_デフォルト値))
                If flg口腔機能向上加算_デフォルト Then
                    If FCLib.fc.Isサービス提供モード OrElse flg自社サービス提供事業所 Then
                        flg口腔機能向上加算_デフォルト = (2 = mCashManager.m初期値情報.val対象_72_口腔機能向上)
                    End If
                End If

                ' For the young-dementia addition, a provider value of 2 is not enough: outside
                ' service-provision mode, a provider that is not an own provider always gets
                ' False.
                flg若年性認知症利用者受入加算_デフォルト = (2 = ToInt(jjV2.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(.intサービス種類)))
                If flg若年性認知症利用者受入加算_デフォルト Then
                    If FCLib.fc.Isサービス提供モード OrElse flg自社サービス提供事業所 Then
                        flg若年性認知症利用者受入加算_デフォルト = (mCashManager.m初期値情報.val対象_72_若年性認知症利用者受入加算)
                    Else
                        flg若年性認知症利用者受入加算_デフォルト = False
                    End If

                End If

                Me.クライアントForm.chk個別機能訓練加算.Checked = flg個別機能訓練加算_デフォルト
                Me.クライアントForm.chk入浴介助加算.Checked = flg入浴介助加算_デフォルト
                Me.クライアントForm.chk栄養マネジメント加算.Checked = flg栄養改善加算_デフォルト
                Me.クライアントForm.chk口腔機能向上加算.Checked = flg口腔機能向上加算_デフォルト
                Me.クライアントForm.chk若年性認知症ケア加算.Checked = flg若年性認知症利用者受入加算_デフォルト

                ' The times are replaced only when the provider has a non-empty default, so a
                ' blank default keeps what the user typed.
                If Not IsNull_YMD_WeekYMD(Me.m開始時間_デフォルト値) Then
                    Me.クライアントForm.time開始時間.Text = d日付関係.時間HM(Me.m開始時間_デフォルト値)
                End If
                If Not IsNull_YMD_WeekYMD(Me.m終了時間_デフォルト値) Then
                    Me.クライアントForm.time終了時間.Text = d日付関係.時間HM(Me.m終了時間_デフォルト値)
                End If
            End With
        End With
    End Sub

    ''' <summary>
    ''' Sets the daily-care box only when the provider's time-extension setting starts with "2" and
    ''' the span is at least 480 minutes; in every other case with valid times it clears the box.
    ''' </summary>
    Private Sub check日常生活上の世話()
        With Me.クライアントForm
            If IsDate(.time開始時間.Text) AndAlso IsDate(.time終了時間.Text) Then
                Dim isAdd As Boolean
                Dim timeWork As Long
                Dim jkn開始 As DateTime
                Dim jkn終了 As DateTime

                isAdd = False
                ' Both times are put on the same fixed date, and an end before the start is moved
                ' to the next day: 20:00 to 04:00 gives 480 minutes.
                jkn開始 = DateJp.CDate("2000/1/1 " & .time開始時間.Text)
                jkn終了 = DateJp.CDate("2000/1/1 " & .time終了時間.Text)
                If jkn終了 < jkn開始 Then
                    jkn終了 = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 1, jkn終了)
                End If
                timeWork = DateDiff(Microsoft.VisualBasic.DateInterval.Minute, jkn開始, jkn終了)
                ' When the service does not count spans as "at least", one minute is taken off:
                ' 09:00 to 17:00 gives 480 - 1 = 479, which is below the 480 threshold.
                If Not Ver4対応_サービスコード.Isサービス提供時間_以上(Me.mData.スケジュールデータ.intサービス種類) Then
                    timeWork -= 1
                End If
                If "2" = Mid(m時間延長体制_デフォルト値, 1, 1) Then
                    If 480 <= timeWork Then
                        If Not .chk日常生活上の世話.Checked Then
                            .chk日常生活上の世話.Checked = True
                        End If
                        isAdd = True
                    End If
                End If
                ' A box that is checked but did not qualify is cleared. Changing it raises
                ' CheckedChanged, which rebuilds the schedule unless a read is running.
                If .chk日常生活上の世話.Checked Then
                    If Not isAdd Then
                        .chk日常生活上の世話.Checked = False
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Handles the five service check boxes: it warns when a box is checked against the provider's
    ''' setting, then rebuilds the schedule and refreshes the provider list. Nothing happens while a
    ''' read is running.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.mIsScreen2Dataの処理中 Then
            Exit Sub
        End If

        Dim timeWork As Integer
        Dim jkn開始 As DateTime
        Dim jkn終了 As DateTime
        With Me.クライアントForm
            If sender.Equals(.chk日常生活上の世話) Then
                ' The warning for the daily-care box appears only when the provider has no "2"
                ' time extension and the span, measured by the service's own minute rule, reaches
                ' 540 minutes.
                If .chk日常生活上の世話.Checked AndAlso "2" <> Mid(Me.m時間延長体制_デフォルト値, 1, 1) Then
                    If IsDate("2000/1/1 " & 画面_text開始時間.Text) AndAlso IsDate("2000/1/1 " & 画面_text終了時間.Text) Then
                        jkn開始 = DateJp.CDate("2000/1/1 " & 画面_text開始時間.Text)
                        jkn終了 = DateJp.CDate("2000/1/1 " & 画面_text終了時間.Text)
                        If jkn終了 < jkn開始 Then
                            jkn終了 = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 1, jkn終了)
                        End If
                        timeWork = Ver4対応_サービスコード.Get時間分数_未満か以上(Me.mData.スケジュールデータ.intサービス種類, jkn開始, jkn終了)
                        If 540 <= timeWork Then
                            MsgBox("事業所情報の時間延長体制(" & Me.m時間延長体制_デフォルト値 & ")で「延長」が指定されました")
                        End If

                    End If
                End If
            End If
            ' Each addition box warns when it is checked while the provider default does not start
            ' with "2". There is no warning when no provider is selected.
            If sender.Equals(.chk個別機能訓練加算) AndAlso .chk個別機能訓練加算.Checked AndAlso "2" <> Mid(Me.m個別機能訓練_デフォルト値, 1, 1) Then
                If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    Me.ShowMsg("事業所情報の「個別機能訓練体制(" & Me.m個別機能訓練_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                End If
            End If
            If sender.Equals(.chk入浴介助加算) AndAlso .chk入浴介助加算.Checked AndAlso "2" <> Mid(Me.m入浴介助_デフォルト値, 1, 1) Then
                If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    Me.ShowMsg("事業所情報の「入浴介助体制(" & Me.m入浴介助_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                End If
            End If
            If sender.Equals(.chk栄養マネジメント加算) AndAlso .chk栄養マネジメント加算.Checked AndAlso "2" <> Mid(Me.m栄養マネジメント_デフォルト値, 1, 1) Then
                If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    Me.ShowMsg("事業所情報の「栄養改善体制(" & Me.m栄養マネジメント_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                End If
            End If
            If sender.Equals(.chk口腔機能向上加算) AndAlso .chk口腔機能向上加算.Checked AndAlso "2" <> Mid(Me.m口腔機能_デフォルト値, 1, 1) Then
                If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    Me.ShowMsg("事業所情報の「口腔機能向上体制(" & Me.m口腔機能_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                End If
            End If

            ' The rebuild runs for any of the five boxes, whether or not a warning was shown.
            Me.InvokeScreen2Data()
            Call m事業所リスト.RefreshJigyosyoList()
        End With
    End Sub

    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .chk日常生活上の世話.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk個別機能訓練加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk入浴介助加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk栄養マネジメント加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk口腔機能向上加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        End With

    End Sub

    ''' <summary>
    ''' The base class handles the time change first. Then the schedule is rebuilt and the
    ''' daily-care box is re-checked for the new span; if that changes the box, its CheckedChanged
    ''' leads to one more rebuild.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If Not Me.mIsScreen2Dataの処理中 Then
            Call Me.InvokeScreen2Data()
            Call check日常生活上の世話()
        End If
    End Sub


    Public Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As Date, ByVal dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If Not Me.mIsScreen2Dataの処理中 Then
            ' The base class applies the clicked day first, so the rebuild sees the new day
            ' selection.
            Call Me.InvokeScreen2Data() 'OKボタンの有効性チェック及びタイトルバーのサービス名表示セット
        End If
    End Sub
    ''' <summary>
    ''' The day number comes from the button's text. A day that has a closing record cannot be
    ''' clicked: isCancel stops the click and the message names the record's type.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付_クリック前(ByVal sender As MyButton, ByRef isCancel As Boolean)
        Dim d日付 As Integer = ToInt(sender._My文字列, False)
        If m記録_〆 IsNot Nothing AndAlso m記録_〆(d日付) IsNot Nothing Then
            MsgBox(String.Format("{0}日は「〆({1})」記録があるのでクリックできません。", d日付, m記録_〆(d日付)._p記録区分.ToString), MsgBoxStyle.Exclamation)
            isCancel = True
        End If
    End Sub
End Class
