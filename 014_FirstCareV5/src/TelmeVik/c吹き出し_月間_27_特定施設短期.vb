' Drives the monthly balloon editor for short-stay specified-facility care, service type 27, and,
' through the same code, its community-based variant whenever the schedule's type is not 27. The
' constructors create the f吹き出し_27_短期特定 form, make it Run's current client form and wrap the
' schedule in mData. The overriding properties hand that form's controls to the common base
' screen. 初期表示処理 loads the saved values and then clears the mIsScreen2Dataの処理中 guard, so later
' checkbox, time and calendar events recompute through InvokeScreen2Data. Createサービス種類別スケジュール
' builds each replacement schedule and rejects stays whose last day is at a support level.
Option Explicit On

Imports FirstCareV5
Imports FCLib.fc

Public Class c吹き出し_月間_27_特定施設短期
    Inherits c吹き出し_画面_共通

    ''' <summary>
    ''' Form owned by this wrapper; it is created in NewProc, exposed to the base through the 画面_
    ''' properties and dropped by クライアントForm_Nothing.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_27_短期特定
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Care level per day of month; NewProc fills indices 1 to 31 from the user's insurance data
    ''' and index 0 is unused. Createサービス種類別スケジュール reads the entries for the start and end dates.
    ''' </summary>
    Dim m要介護度リスト(31) As String
    ''' <summary>
    ''' Provided-day flags passed to 初期表示_共通; after NewProc, True appears only at the first and last
    ''' True days of the incoming list (see the copy loops).
    ''' </summary>
    Dim m提供票日付リスト() As Boolean
    ''' <summary>
    ''' Starts True so that control events fired while the form is being set up are ignored, until
    ''' 初期表示処理 clears it. InvokeScreen2Data also sets it while it runs, so the control changes it
    ''' makes do not re-enter it through the event handlers.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True


    ''' <summary>
    ''' コンストラクタ(基準となるスケジュールデータから)
    ''' </summary>
    ''' <param name="iスケジュールデータ"></param>
    ''' <param name="riyosyaInf"></param>
    ''' <param name="i提供票_日付リスト"></param>
    ''' <remarks></remarks>
    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール28_地域密着特定施設短期,
                         ByRef riyosyaInf As c請求_利用者情報,
                         ByRef i提供票_日付リスト() As Boolean)
        ' Both overloads accept a concrete schedule type and share NewProc, which takes the common
        ' base type.
        NewProc(iスケジュールデータ, riyosyaInf, i提供票_日付リスト)
    End Sub
    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール27_特定施設短期,
                         ByRef riyosyaInf As c請求_利用者情報,
                         ByRef i提供票_日付リスト() As Boolean)
        NewProc(iスケジュールデータ, riyosyaInf, i提供票_日付リスト)
    End Sub
    ''' <summary>
    ''' コンストラクタの処理
    ''' </summary>
    ''' <param name="iスケジュールデータ"></param>
    ''' <param name="riyosyaInf"></param>
    ''' <param name="i提供票_日付リスト"></param>
    ''' <remarks></remarks>
    Public Sub NewProc(ByRef iスケジュールデータ As c請求_基本,
                             ByRef riyosyaInf As c請求_利用者情報,
                             ByRef i提供票_日付リスト() As Boolean)


        ' Filters the office list by the first two characters of the service type code.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_27_短期特定

        ' Keeps the previously current client form in Run.SaveクライアントForm before making this form
        ' current.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        ' The handlers are wired before mData exists; they do no work yet, because they exit while
        ' mIsScreen2Dataの処理中 is still True.
        Call AddHandler_Sub()

        Dim ctrlList As List(Of cItemData) = CreateControlList()
        mData = New c吹き出し_データ_共通(ctrlList, riyosyaInf, iスケジュールデータ, Nothing)
        ' Type 27 keeps the form's title; any other type, such as the community-based variant,
        ' gets 地域密着型 prefixed to it.
        If 27 = mData.スケジュールデータ.intサービス種類 Then
        Else
            クライアントForm.lblサービス種類タイトル.Text = "地域密着型" & クライアントForm.lblサービス種類タイトル.Text
        End If


        '提供票日付リストの保存
        '月間
        ReDim m提供票日付リスト(31)
        Dim i As Integer
        ' With no list, the calendar keeps the state the form gave it and every m提供票日付リスト entry
        ' stays False.
        If i提供票_日付リスト Is Nothing = False Then
            クライアントForm.dateカレンダー.Enabled = True

            ' The forward pass copies days up to and including the first True day; every earlier
            ' day is False, so only that day ends up True.
            For i = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                If i提供票_日付リスト(i) Then Exit For
            Next

            ' The backward pass does the same from day 31 down to the last True day, so the days
            ' in between stay False. Example: input True on days 5, 12 and 20 gives True on days 5
            ' and 20 only. The input must be indexable up to 31.
            For i = 31 To 1 Step -1
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                If i提供票_日付リスト(i) Then Exit For
            Next
        End If

        '要介護度の設定
        For i = 1 To 31
            ' The insurance list must cover indices 1 to 31.
            m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next
    End Sub


    ''' <summary>
    ''' These read-only properties map the common base screen's controls onto this form's controls.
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

    ''' <summary>
    ''' This screen has no start or end time inputs, so both time properties return Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_text開始時間() As MyTime
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text終了時間() As MyTime
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl時間間隔() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl開始日() As My3Dパネル
        Get
            Return クライアントForm.lbl期間_開始日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl終了日() As My3Dパネル
        Get
            Return クライアントForm.lbl期間_終了日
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

    Public Overrides ReadOnly Property 画面_減算指定_なし() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio減算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_職員欠員() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio減算_職員欠員
        End Get
    End Property

    ''' <summary>
    ''' The over-capacity option maps to RadioButton1, which 初期表示処理 hides.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_減算指定_定員超過() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_短期_30日超スケジュール() As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk30日超過スケジュール
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域() As System.Windows.Forms.Panel
        Get
            Return クライアントForm.Panel5
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton7
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton6
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton5
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton4
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton11
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton10
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton9
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton8
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton2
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

    Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算() As CheckBox
        Get
            Return クライアントForm.chk若年性認知症ケア加算
        End Get
    End Property

    ''' <summary>
    ''' 週間データ用_曜日
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            ' Monthly screen, so there is no weekday value for weekly data.
            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' サービス種類別のスケジュールの作成
    ''' </summary>
    ''' <param name="サービス開始日時"></param>
    ''' <param name="サービス終了日時"></param>
    ''' <param name="jjV2"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, _
                                       サービス終了日時 As Date, _
                                        jjV2 As cCashJigyosyo _
                                        ) As c請求_基本
        ' Branches on the stored schedule's type: 27 builds a c月間スケジュール27_特定施設短期 and any other
        ' value the c月間スケジュール28 class; apart from the class, the two branches are the same.
        If 27 = mData.スケジュールデータ.intサービス種類 Then
            Dim jnScdl As c月間スケジュール27_特定施設短期
            jnScdl = Nothing
            With CType(mData.スケジュールデータ, c月間スケジュール27_特定施設短期)

                ' The care level for the start date's day index is passed to the new schedule. The
                ' other settings are copied from the current schedule, and the add-on values come
                ' from the base screen.
                Dim 要介護度 As String = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))

                jnScdl = New c月間スケジュール27_特定施設短期(ToInt(.サービス種類, False), True, .更新キー, jjV2, mData.請求_利用者情報.公費リスト, サービス開始日時, サービス終了日時, 要介護度, ._s夜間看護体制加算, ._有無_30日超過, .対象_XX_減算指定, 加算_サービス提供体制強化, .Is若年性認知症利用者受入加算, 加算_介護職員処遇改善加算, 加算_介護職員等特定処遇改善加算)
                With jnScdl

                    ' The end date is checked only when the constructor reported no error. If the
                    ' last day's level starts with 要支援, the schedule gets an error message
                    ' instead. Example: 要介護1 on the start day and 要支援2 on the end day give an
                    ' ErrMsg naming 要支援2.
                    If "" = .ErrMsg Then
                        要介護度 = m要介護度リスト(d日付関係.日付D_Int(サービス終了日時))
                        If "要支援" = Mid(要介護度, 1, 3) Then
                            .ErrMsg = "最終日は、" & 要介護度 & " なので、スケジュールできません"
                        End If

                    End If

                End With



                ' The schedule is returned even when ErrMsg is set; reading it is left to the
                ' caller.
                Return jnScdl
            End With
        Else
            Dim jnScdl As c月間スケジュール28_地域密着特定施設短期
            jnScdl = Nothing
            With CType(mData.スケジュールデータ, c月間スケジュール28_地域密着特定施設短期)

                ' Same steps as the type 27 branch, using the community-based schedule class.
                Dim 要介護度 As String = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))

                jnScdl = New c月間スケジュール28_地域密着特定施設短期(ToInt(.サービス種類, False), True, .更新キー, jjV2, mData.請求_利用者情報.公費リスト, サービス開始日時, サービス終了日時, 要介護度, ._s夜間看護体制加算, ._有無_30日超過, .対象_XX_減算指定, 加算_サービス提供体制強化, .Is若年性認知症利用者受入加算, 加算_介護職員処遇改善加算, 加算_介護職員等特定処遇改善加算)
                With jnScdl

                    If "" = .ErrMsg Then
                        要介護度 = m要介護度リスト(d日付関係.日付D_Int(サービス終了日時))
                        If "要支援" = Mid(要介護度, 1, 3) Then
                            .ErrMsg = "最終日は、" & 要介護度 & " なので、スケジュールできません"
                        End If

                    End If

                End With



                Return jnScdl
            End With
        End If
    End Function

    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            ' Initialises the controls and shows the calendar before 初期表示処理 loads the saved
            ' values.
            Call InitContorols()
            .dateカレンダー.Visible = True
        End With

        Call 初期表示処理()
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
    ''' Rejects the data when either of the two improvement add-on checks from the base fails; isNew
    ''' is not consulted.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        If is介護職員処遇改善加算_算定値_未設定() Then Return False
        If is介護職員等特定処遇改善加算_算定要件NG() Then Return False

        Return True
    End Function

    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo,
                                           ByRef errItems As List(Of String)) As Boolean
        ' After the assert, always returns True, with errItems replaced by a new empty list; the
        ' With blocks perform no checks.
        _Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)
        Dim ret As Boolean = True

        'ch な　->減算指定は，defaultなし、その他Errにしたい
        Dim propName_減算指定 As String = "減算指定"

        'ch ベースのメソッドでは、うまく動かない
        With CType(mData.スケジュールデータ, c月間スケジュール27_特定施設短期)
            With iキャッシュ_データ

            End With
        End With

        Return ret
    End Function

    ''' <summary>
    ''' Loads the saved schedule into the form while the guard is still set, so the control changes
    ''' made here do not trigger recalculation. It then clears the guard and computes once.
    ''' </summary>
    Sub 初期表示処理()
        With クライアントForm
            画面_減算指定_定員超過.Visible = False

            With CType(mData.スケジュールデータ, c月間スケジュール27_特定施設短期)
                ' With an office key, the office defaults are fetched. Because the guard is set,
                ' this only stores m夜間看護体制_デフォルト値, and the checkbox gets the saved value on the
                ' next step.
                If .FK_事業所 <> "" Then
                    クライアントForm_事業所選択後のデフォルト値を設定(mCashManager.Get_サービス事業所情報_PK_Key(.FK_事業所))
                End If


                ' CheckBox1 shows the night nursing add-on from the saved string.
                cVal.ToCheckBox_あり(クライアントForm.CheckBox1, ._s夜間看護体制加算)

                Call 初期表示_共通(m提供票日付リスト)

                ' The guard must be cleared before the call, or InvokeScreen2Data would return at
                ' once without building the schedule.
                mIsScreen2Dataの処理中 = False
                Call InvokeScreen2Data()

            End With
        End With

        ' Refreshes the office list after the first calculation.
        m事業所リスト.RefreshJigyosyoList()
        Return
    End Sub

    ''' <summary>
    ''' 画面データ用にスケジュールデータを再設定する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function InvokeScreen2Data() As Boolean
        ' Re-entrancy guard: returns True without doing any work while setup or another run is in
        ' progress.
        If mIsScreen2Dataの処理中 = True Then Return True
        mIsScreen2Dataの処理中 = True

        Call MyBase.InvokeScreen2Data()
        Dim ErrMsg As String = ""
        With CType(mData.スケジュールデータ, c月間スケジュール27_特定施設短期)
            Dim s夜間看護体制加算 As String = "1.なし"
            Dim サービスコード As String = ""
            With クライアントForm
                ' OK is disabled at the start of every recalculation.
                .btnOK.Enabled = False
                ' A checked box maps to 2.あり and an unchecked one to 1.なし; the value is stored on
                ' the schedule and the service code is cleared.
                If .CheckBox1.Checked Then s夜間看護体制加算 = "2.あり"
            End With

            ._s夜間看護体制加算 = s夜間看護体制加算
            .サービスコード = サービスコード

            ErrMsg = ""
            If ErrMsg <> "" Then
                .ErrMsg = ErrMsg
                With クライアントForm
                    .lblMsg.Text = ErrMsg
                    .lbl単位数.Text = ""
                    .picタイトル.Refresh()
                End With

            Else
                ' The schedule in mData is replaced by the one the base method rebuilds.
                mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()

            End If


        End With
        ' Releases the guard so later control events recalculate again.
        mIsScreen2Dataの処理中 = False
        Return True
    End Function
    ''' <summary>
    ''' Office default for the night nursing system; in クライアントForm_Value_Changed, a value whose
    ''' first character is 2 counts as あり.
    ''' </summary>
    Dim m夜間看護体制_デフォルト値 As String
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)

        ' Billing year and month as an integer, used to pick the office setting in force for that
        ' month.
        Dim 西暦年月 As Integer = d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初)

        m夜間看護体制_デフォルト値 = jjV2.f_Get事象優先_事業所体制_短期特定施設_夜間看護体制(mData.スケジュールデータ.intサービス種類, 西暦年月)
        ' During setup only the default is stored, and the checkbox keeps the schedule's saved
        ' value.
        If mIsScreen2Dataの処理中 Then Exit Sub

        With クライアントForm
            ' Setting the checkbox fires CheckedChanged, which recalculates through
            ' クライアントForm_Value_Changed.
            cVal.ToCheckBox_あり(.CheckBox1, m夜間看護体制_デフォルト値)
        End With

    End Sub

    Private Sub クライアントForm_Value_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mIsScreen2Dataの処理中 Then Exit Sub

        With クライアントForm
            ' Warns without blocking when the add-on is checked, an office is set and the office
            ' default does not start with 2, for example 1.なし. Unchecking never warns.
            If sender.Equals(.CheckBox1) Then
                If .CheckBox1.Checked Then
                    If "2" <> Mid(m夜間看護体制_デフォルト値, 1, 1) Then
                        If mData.スケジュールデータ.FK_事業所 <> "" Then
                            ShowMsg("事業所情報の「夜間看護体制(" & m夜間看護体制_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)

                        End If
                    End If
                End If
            End If
        End With

        ' Every handled change recalculates the schedule and then refreshes the office list.
        Call InvokeScreen2Data()

        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Only CheckBox1 is wired here; time and calendar changes arrive through the overridden base
    ''' handlers below.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm
            '*************************************************************
            '*              個別のコントロールのChanged処理
            '*************************************************************

            AddHandler .CheckBox1.CheckedChanged, AddressOf クライアントForm_Value_Changed


        End With

    End Sub

    ''' <summary>
    ''' The base handler runs first; recalculation follows only when neither setup nor another
    ''' recalculation is in progress.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)

        If mIsScreen2Dataの処理中 Then Exit Sub
        Call InvokeScreen2Data()

    End Sub

    ''' <summary>
    ''' Calendar clicks follow the same pattern: base handling first, then recalculation unless the
    ''' guard is set.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar,
                                                clickDate As Date,
                                                dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)

        If mIsScreen2Dataの処理中 Then Exit Sub
        Call InvokeScreen2Data()
    End Sub

End Class
