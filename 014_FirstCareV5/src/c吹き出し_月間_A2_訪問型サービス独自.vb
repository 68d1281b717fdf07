' Wraps a popup form for entering one home-visit service schedule entry (type A2) in a weekly or
' monthly schedule, and keeps that entry's data in step with the form. The constructor builds the
' form and shared data, attaches the event handlers and copies the per-day lists.
' クライアントForm_Myプログラム開始 then sets control visibility and runs 初期表示処理, which loads the saved
' schedule into the controls. After that, most control events funnel into InvokeScreen2Data, which
' reads the form back into the schedule and recomputes it. The flag mIsScreen2Dataの処理中 blocks that
' recomputation until initial display is done and while a recomputation is already running.
Imports FCLib
Imports FCLib.fc
Imports FCLib.PropIni

Public Class c吹き出し_月間_A2_訪問型サービス独自
    Inherits c吹き出し_画面_共通


    ''' <summary>
    ''' 画面
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public WithEvents クライアントForm As f吹き出し_A2_訪問型サービス_独自

    ''' <summary>
    ''' Shared popup data. It holds the schedule being edited, the user's billing information and
    ''' the optional weekly and monthly lists. InvokeScreen2Data can replace its スケジュールデータ with a
    ''' rebuilt object.
    ''' </summary>
    Public mData As c吹き出し_データ_共通

    ''' <summary>
    ''' 利用者別の保険証情報の要介護度 1日単位 要介護度 (左上)
    ''' </summary>
    ''' <remarks></remarks>
    Dim m要介護度リスト(31) As String

    ''' <summary>
    ''' 提供表日付リスト
    ''' </summary>
    ''' <remarks></remarks>
    Dim m提供票日付リスト() As Boolean

    ''' <summary>
    ''' WSサービスからの結果。初回加算する事業所リスト
    ''' </summary>
    ''' <remarks></remarks>
    Dim m初回加算事業所リスト As List(Of String)

    Dim mIsScreen2Dataの処理中 As Boolean = True   '新規に吹き出し 表示された場合にInvokeScreen2Dataが実行される前の処理を抑制するため新規はTrueとする

    ''' <summary>
    ''' True only while クライアントForm_Myプログラム開始 runs 初期表示処理. While set, InvokeScreen2Data does not show
    ''' the "force monthly unit" confirmation.
    ''' </summary>
    Dim mIs初期表示処理中 As Boolean

    ''' <summary>
    ''' Forced monthly-unit flag. In monthly mode it is read from the monthly-unit DB data at
    ''' initial display and written back there by btnOK_Click_Extra. It is set when the user
    ''' confirms monthly billing for a mid-month change and cleared whenever daily proration is
    ''' selected.
    ''' </summary>
    Dim mIs強制で月単位の算定 As Boolean

    ''' <summary>
    ''' Set only when a monthly schedule list is passed to the constructor. It records whether that
    ''' list has A2 count-unit entries.
    ''' </summary>
    Dim mIs回数あり As Boolean
    Dim mIs月単位Or日割あり As Boolean

    ''' <summary>
    ''' Order matters here: the form is created and its handlers attached before mData exists.
    ''' Events raised that early are still ignored, because mIsScreen2Dataの処理中 starts as True.
    ''' </summary>
    Sub New(ByRef iスケジュールデータ As c月間スケジュールA2_訪問型サービス独自,
            ByRef riyosyaInf As c請求_利用者情報,
            ByRef i提供票_日付リスト() As Boolean,
            ByVal i初回加算事業所リスト As List(Of String),
            ByVal i中山間地域事業所リスト As List(Of String),
            ByVal i中山間地域利用者リスト As List(Of String),
            ByVal iスケジュール内全事業所リスト As List(Of String),
            Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing,
            Optional ByVal i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing)

        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_A2_訪問型サービス_独自

        ' The current global client form is kept in SaveクライアントForm before this popup's form takes
        ' its place.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        AddHandler_Sub()

        ' The control list comes from this instance's CreateControlList, so the form must already
        ' exist at this point.
        mData = New c吹き出し_データ_共通(Me.CreateControlList, riyosyaInf, iスケジュールデータ, Nothing)
        If i月間スケジュール_リスト IsNot Nothing Then
            mData._月間スケジュール_リスト = i月間スケジュール_リスト
            mIs回数あり = c月間DB_データ.isA1A2_回数単位を含む(i月間スケジュール_リスト, "A2")
            mIs月単位Or日割あり = c月間DB_データ.isA1A2_月単位Or日割を含む(i月間スケジュール_リスト, "A2")
        End If
        If i週間スケジュール_リスト IsNot Nothing Then
            mData._週間スケジュール_リスト = i週間スケジュール_リスト
        End If

        m初回加算事業所リスト = i初回加算事業所リスト
        チェック用中山間地域事業所リスト = i中山間地域事業所リスト
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト

        ' Days 1 to 31 are used and index 0 is left unused. A non-Nothing provision list must have
        ' at least 32 elements. When one is given, the calendar is disabled, so the days come from
        ' that list rather than from clicks.
        ReDim m提供票日付リスト(31)
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = False
            For i As Integer = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next
        End If

        ' Copies the care level for each day of the month from the insurance certificate.
        ' Createサービス種類別スケジュール later looks up the level for one day by index.
        For i As Integer = 1 To 31
            m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next


    End Sub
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

    Public Overrides ReadOnly Property 画面_ツールチップ As ToolTip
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
            ' While any count-based fee category (Ⅳ, Ⅴ, Ⅵ or short-time) is selected, this returns
            ' Nothing instead of the daily-proration radio button.
            With クライアントForm
                '回数制なのか？
                If .radio訪問介護費区分_4.Checked = True _
                        OrElse .radio訪問介護費区分_5.Checked = True _
                        OrElse .radio訪問介護費区分_6.Checked = True _
                        OrElse .radio訪問介護費区分_短時間サービス.Checked Then
                    Return Nothing  '回数の場合には対象外
                End If

                Return クライアントForm.radio給付単位_日割り
            End With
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

    Public Overrides ReadOnly Property 画面_lbl日割_期間 As Label
        Get
            Return クライアントForm.lbl日割り期間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域事業所 As CheckBox
        Get
            Return クライアントForm.chk小規模事業所加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
        Get
            Return クライアントForm.Panel2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域利用者 As CheckBox
        Get
            Return クライアントForm.chk居住者サービス加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As RadioButton
        Get
            Return クライアントForm.RadioButton1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As RadioButton
        Get
            Return クライアントForm.RadioButton2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As RadioButton
        Get
            Return クライアントForm.RadioButton4
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As RadioButton
        Get
            Return クライアントForm.RadioButton5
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

    Public Overrides ReadOnly Property 画面_同一建物居住減算 As CheckBox
        Get
            Return クライアントForm.chk集合住宅居住減算
        End Get
    End Property
    ''' <summary>
    ''' Reads the weekday string from the schedule being edited. mData.スケジュールデータ must hold a
    ''' c月間スケジュールA2_訪問型サービス独自, or the CType fails.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return CType(mData.スケジュールデータ, c月間スケジュールA2_訪問型サービス独自)._週間データ用_曜日

        End Get
    End Property
    ''' <summary>
    ''' Builds a new A2 schedule for the given start and end and the given office, copying every
    ''' setting from the schedule being edited. Only the care level changes, and it is taken for the
    ''' start date's day.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本
        Dim rtn As c月間スケジュールA2_訪問型サービス独自 = Nothing
        Dim s要介護度 As String

        With CType(mData.スケジュールデータ, c月間スケジュールA2_訪問型サービス独自)
            ' The index from d日付関係.日付D_Int(サービス開始日時) selects an entry of m要介護度リスト. That entry
            ' holds the care level copied from the certificate for that day in the constructor.
            s要介護度 = Me.m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))
            rtn =
                New c月間スケジュールA2_訪問型サービス独自(.サービス種類, True,
                       .更新キー,
                       jjV2,
                       Me.mData.請求_利用者情報.公費リスト,
                       s要介護度,
                       サービス開始日時, サービス終了日時,
                       ._sパターン, ._s訪問介護費区分, ._s有無_初回加算,
                       .Is日割タイプ, .日割_サービス開始日付, .日割_サービス終了日付, .日割_月間リスト,
                       .Is中山間地域_事業所加算, .Is中山間地域_利用者加算,
                       ._s有無_サービス提供責任者減算, ._s生活機能向上連携加算, 加算_介護職員処遇改善加算, 加算_同一建物居住減算, ._対象_総合事業_保険者番号, ._対象_総合事業_適用開始年月, PropRes.Selected利用者, 加算_介護職員等特定処遇改善加算, Date.MinValue)

        End With

        Return rtn
    End Function

    ''' <summary>
    ''' 表画面開始。初期表示
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        ' Sets up the controls before 初期表示処理 runs, because the initial display sets values on
        ' controls whose visibility and enabled state are decided here.
        With クライアントForm
            InitContorols()

            ' In weekly mode the categories Ⅳ to Ⅵ are disabled. 初期表示処理 also moves a saved Ⅳ to Ⅵ
            ' selection back to Ⅰ in that mode.
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                InitControls_週間()
                .radio訪問介護費区分_4.Enabled = False
                .radio訪問介護費区分_5.Enabled = False
                .radio訪問介護費区分_6.Enabled = False
            Else
                .dateカレンダー.Visible = True
            End If

            ' From this billing year-month on, the link bonus is entered with the Ⅰ/Ⅱ radio panel;
            ' before it, with the single checkbox. InvokeScreen2Data and s_set生活機能向上加算_デフォルト値
            ' apply the same split.
            If d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初) >= 201810 Then
                .Pnl生活機能向上連携加算.Visible = True
                .chk生活機能向上連携加算.Visible = False
            Else
                .Pnl生活機能向上連携加算.Visible = False
                .chk生活機能向上連携加算.Visible = True
            End If

            ' From this billing year-month on, the responsible-person reduction checkbox is
            ' locked. InvokeScreen2Data also stops reading it from this cutoff.
            If d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初) >= 201904 Then
                .chkサービス提供責任者減算.Enabled = False
            End If
        End With

        ' The flag brackets the initial load, so radio changes made while loading do not pop up
        ' the "force monthly unit" question.
        mIs初期表示処理中 = True
        初期表示処理()
        mIs初期表示処理中 = False

    End Sub
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    ''' <summary>
    ''' 吹き出し表示時の情報をスケジュールに保存する
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function
    ''' <summary>
    ''' 画面クライアント 取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function Getフォーム_クライアント() As Form
        Return Me.クライアントForm
    End Function
    ''' <summary>
    ''' Both rule checks must pass: one for the care worker treatment improvement bonus value and
    ''' one for the specific improvement bonus requirements. The isNew argument does not change the
    ''' result.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        If is介護職員処遇改善加算_算定値_未設定() Then
            Return False
        End If
        If is介護職員等特定処遇改善加算_算定要件NG() Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Always creates a new, empty error list. As written, the result is always True.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        _Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)

        Dim isOK As Boolean = True

        Dim s項目 As String = ""

        With CType(mData.スケジュールデータ, c月間スケジュールA2_訪問型サービス独自)
            With iキャッシュ_データ

            End With
        End With

        Return isOK

    End Function
    ''' <summary>
    ''' 初期表示
    ''' </summary>
    ''' <remarks></remarks>
    Sub 初期表示処理()
        ' Loads the saved schedule into the controls. It runs while mIsScreen2Dataの処理中 is still
        ' True, so control changes here do not recompute. The flag is cleared and a single
        ' InvokeScreen2Data runs at the end.
        Dim スケジュール As c月間スケジュールA2_訪問型サービス独自
        Dim koKaigo事業所 As cCashJigyosyo

        With クライアントForm


            '2017/4/19
            If データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
                ' Only monthly mode restores the forced monthly-unit flag from the stored
                ' monthly-unit data. Weekly mode always starts with it False.
                mIs強制で月単位の算定 = Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_A2_有無_強制月単位
            Else
                mIs強制で月単位の算定 = False
            End If

            スケジュール = CType(mData.スケジュールデータ, c月間スケジュールA2_訪問型サービス独自)

            ' For 要支援１, categories Ⅲ and Ⅵ are unchecked and disabled, so neither can be chosen.
            If "要支援１" = スケジュール._要介護度 Then
                .radio訪問介護費区分_3.Checked = False
                .radio訪問介護費区分_3.Enabled = False
                .radio訪問介護費区分_6.Checked = False
                .radio訪問介護費区分_6.Enabled = False
            End If


            ' An empty FK_事業所 means no office is chosen yet, so office defaults are skipped.
            ' Because the guard flag is still True, the office-default routine only stores its
            ' default value and returns early.
            If "" <> スケジュール.FK_事業所 Then
                koKaigo事業所 = mCashManager.Get_サービス事業所情報_PK_Key(スケジュール.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(koKaigo事業所)
            End If

            ' Monthly unit is checked first as the baseline. Whether daily proration is shown
            ' afterwards is left to 初期表示_共通.
            Me.画面_給付単位_１ヶ月.Checked = True

            ' Pattern values 1 to 5 select the matching radio button. Any other value, including
            ' 0, falls back to pattern 1.
            If スケジュール._sパターン = 1 Then
                .radioパターン1.Checked = True
            ElseIf スケジュール._sパターン = 2 Then
                .radioパターン2.Checked = True
            ElseIf スケジュール._sパターン = 3 Then
                .radioパターン3.Checked = True
            ElseIf スケジュール._sパターン = 4 Then
                .radioパターン4.Checked = True
            ElseIf スケジュール._sパターン = 5 Then
                .radioパターン5.Checked = True
            Else
                .radioパターン1.Checked = True
            End If

            ' The stored category looks like "(Ⅰ)", as written by InvokeScreen2Data. Mid(...,2,1)
            ' takes the character after the parenthesis. For example, "(Ⅳ)" gives "Ⅳ" and checks
            ' radio 4. A string that matches nothing leaves all category radios unchanged.
            If "Ⅰ" = Mid(スケジュール._s訪問介護費区分, 2, 1) Then
                .radio訪問介護費区分_1.Checked = True
            End If

            If "Ⅱ" = Mid(スケジュール._s訪問介護費区分, 2, 1) Then
                .radio訪問介護費区分_2.Checked = True
            End If

            If "Ⅲ" = Mid(スケジュール._s訪問介護費区分, 2, 1) Then
                .radio訪問介護費区分_3.Checked = True
            End If

            If "Ⅳ" = Mid(スケジュール._s訪問介護費区分, 2, 1) Then
                .radio訪問介護費区分_4.Checked = True
            End If

            If "Ⅴ" = Mid(スケジュール._s訪問介護費区分, 2, 1) Then
                .radio訪問介護費区分_5.Checked = True
            End If

            If "Ⅵ" = Mid(スケジュール._s訪問介護費区分, 2, 1) Then
                .radio訪問介護費区分_6.Checked = True
            End If

            ' Short-time is stored as "(短時間)", and Mid(...,2,3) reads the three characters after
            ' the parenthesis.
            If "短時間" = Mid(スケジュール._s訪問介護費区分, 2, 3) Then
                .radio訪問介護費区分_短時間サービス.Checked = True
            End If

            ' The initial-addition checkbox is decided from the saved flag and from whether the
            ' office is in the list of offices that get the initial addition.
            .chk初回加算.Checked = check初回加算_初期表示(スケジュール._s有無_初回加算, Me.m初回加算事業所リスト, スケジュール.FK_事業所)

            If "" <> スケジュール.FK_事業所 Then
                s_set生活機能向上加算_デフォルト値()
            End If

            ' The saved value begins with a number such as "2.あり" or "1.なし". The box is checked
            ' only when ToInt gives 2.
            .chkサービス提供責任者減算.Checked = 2 = ToInt(スケジュール._s有無_サービス提供責任者減算, False)

            If mData.スケジュールデータ.サービスコード = "" Then
            End If

            初期表示_共通(Me.m提供票日付リスト)

            ' Weekly mode cannot use Ⅳ to Ⅵ, because those radios were disabled at start. A saved
            ' selection among them is replaced by Ⅰ.
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                If .radio訪問介護費区分_4.Checked _
                    OrElse .radio訪問介護費区分_5.Checked _
                    OrElse .radio訪問介護費区分_6.Checked Then
                    .radio訪問介護費区分_1.Checked = True
                End If
            End If

        End With

        ' The guard is cleared here, so this InvokeScreen2Data call is the first one that actually
        ' reads the screen and recomputes the schedule.
        mIsScreen2Dataの処理中 = False
        InvokeScreen2Data()

        m事業所リスト.RefreshJigyosyoList()

    End Sub
    ''' <summary>
    ''' コントロールのチェックにより、Screen2Data()を呼び出す
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function InvokeScreen2Data() As Boolean

        ' This is both a re-entrancy guard and the suppression used before initial display ends.
        ' Setting controls in this method raises events, and those events return here at once.
        If mIsScreen2Dataの処理中 Then
            Return True
        End If

        mIsScreen2Dataの処理中 = True

        Call MyBase.InvokeScreen2Data()

        Dim s開始時間 As String = ""
        Dim s訪問介護費区分 As String = ""

        Dim sサービスコード As String = ""

        Dim is日割 As Boolean
        Dim sD開始日 As Integer
        Dim sD終了日 As Integer
        Dim s終了時間 As String = ""
        Dim s訪問距離 As String = ""
        Dim s初回加算 As String
        Dim s事業所体制 As String
        Dim s生活機能向上連携 As String


        is日割 = False
        sD開始日 = 0
        sD終了日 = 0


        Dim スケジュール As c月間スケジュールA2_訪問型サービス独自

        スケジュール = CType(mData.スケジュールデータ, c月間スケジュールA2_訪問型サービス独自)

        ' Fills the insurer labels and group for A2 and the billing month before the screen is
        ' read.
        Call Me.set保険者情報(Me.mData.スケジュールデータ, "A2", Me.mData.請求_利用者情報.請求年月_月初, Me.クライアントForm.lbl証記載保険者, Me.クライアントForm.lbl事業所所在地保険者, Me.クライアントForm.grp事業所所在地保険者)

        Dim sパターン As Integer = 0

        s初回加算 = "1.なし"
        s生活機能向上連携 = "1.なし"
        s事業所体制 = "1.なし"

        sサービスコード = ""
        With Me.クライアントForm

            ' OK is disabled before the schedule is recomputed. The error path below does not
            ' re-enable it.
            .btnOK.Enabled = False

            If .radioパターン1.Checked Then
                sパターン = 1
            ElseIf .radioパターン2.Checked Then
                sパターン = 2
            ElseIf .radioパターン3.Checked Then
                sパターン = 3
            ElseIf .radioパターン4.Checked Then
                sパターン = 4
            ElseIf .radioパターン5.Checked Then
                sパターン = 5
            End If

            ' Example: the certificate changes in mid-month, and the user clicks the monthly radio
            ' while it has focus, after initial display. Answering No switches to daily proration.
            ' That raises no recomputation because the guard is set, and the daily block below
            ' then reads the day indexes and clears the forced flag. Answering Yes in monthly mode
            ' sets the forced flag.
            If .radio給付単位_１ヶ月.Checked Then
                is日割 = False

                If 請求_利用者情報.保険証情報.Is月途中_予防_予防 OrElse 請求_利用者情報.保険証情報.Is月途中_事業_予防 Then
                    If Me.クライアントForm.radio給付単位_１ヶ月.Focused AndAlso Not mIs初期表示処理中 AndAlso MsgBox("強制で「月単位」算定しますか？", vbYesNo Or vbInformation) = vbNo Then
                        .radio給付単位_日割り.Checked = True
                        is日割 = True   '強制取消。日割指定
                    Else
                        If データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
                            Me.mIs強制で月単位の算定 = True
                        End If
                    End If
                End If

            End If

            ' Daily proration stores the selected combo indexes as the start and end days.
            ' Selecting it always clears the forced monthly-unit flag.
            If .radio給付単位_日割り.Checked Then
                is日割 = True
                sD開始日 = .cmb日割_開始日.SelectedIndex
                sD終了日 = .cmb日割_終了日.SelectedIndex

                mIs強制で月単位の算定 = False
            End If

            If .radio訪問介護費区分_1.Checked Then
                s訪問介護費区分 = "(Ⅰ)"
            End If

            If .radio訪問介護費区分_2.Checked Then
                s訪問介護費区分 = "(Ⅱ)"
            End If

            If .radio訪問介護費区分_3.Checked Then
                s訪問介護費区分 = "(Ⅲ)"
            End If

            ' Choosing a count-based category (Ⅳ, Ⅴ, Ⅵ or short-time) sets Is回数タイプ on the
            ' schedule. Picking Ⅰ to Ⅲ does not set it back to False here.
            If .radio訪問介護費区分_4.Checked Then
                s訪問介護費区分 = "(Ⅳ)"
                CType(mData.スケジュールデータ, c月間スケジュールA2_訪問型サービス独自).Is回数タイプ = True
            End If

            If .radio訪問介護費区分_5.Checked Then
                s訪問介護費区分 = "(Ⅴ)"
                CType(mData.スケジュールデータ, c月間スケジュールA2_訪問型サービス独自).Is回数タイプ = True
            End If

            If .radio訪問介護費区分_6.Checked Then
                s訪問介護費区分 = "(Ⅵ)"
                CType(mData.スケジュールデータ, c月間スケジュールA2_訪問型サービス独自).Is回数タイプ = True
            End If

            If .radio訪問介護費区分_短時間サービス.Checked Then
                s訪問介護費区分 = "(短時間)"
                CType(mData.スケジュールデータ, c月間スケジュールA2_訪問型サービス独自).Is回数タイプ = True
            End If
            If .chk初回加算.Checked Then
                s初回加算 = "2.あり"
            End If

            ' The format of the stored value depends on the billing month. At or after the cutoff
            ' it is "3.加算Ⅰ" or "2.加算Ⅱ"; before it, the checkbox gives "2.あり". If nothing applies,
            ' it stays "1.なし".
            If d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初) >= 201810 Then

                If .rb生活機能向上連携加算_Ⅰ.Checked Then
                    s生活機能向上連携 = "3.加算Ⅰ"
                End If

                If .rb生活機能向上連携加算_Ⅱ.Checked Then
                    s生活機能向上連携 = "2.加算Ⅱ"
                End If

            Else
                If .chk生活機能向上連携加算.Checked Then
                    s生活機能向上連携 = "2.あり"
                End If
            End If

            ' The responsible-person reduction is read only before the cutoff. From the cutoff on,
            ' it always stays "1.なし".
            If d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初) < 201904 Then
                If .chkサービス提供責任者減算.Checked Then
                    s事業所体制 = "2.あり"
                End If
            End If


            ' Only start and end times that parse as valid dates are used. Otherwise they stay
            ' empty strings.
            If DateJpModule.IsDate(.time開始時間.Text) Then
                s開始時間 = Me.画面_text開始時間.Text
            End If

            If DateJpModule.IsDate(.time終了時間.Text) Then
                s終了時間 = Me.画面_text終了時間.Text
            End If

        End With

        スケジュール._sパターン = sパターン
        スケジュール._s訪問介護費区分 = s訪問介護費区分

        スケジュール.Is日割タイプ = is日割
        スケジュール.日割_サービス開始日付 = sD開始日
        スケジュール.日割_サービス終了日付 = sD終了日
        スケジュール.日割_日数 = sD終了日 - sD開始日
        ' Day count is end minus start, plus one when the start index is above 0. For example,
        ' start 5 and end 12 give 12 − 5 + 1 = 8 days. With start 0 and end 12 the count is 12.
        If sD開始日 > 0 Then
            スケジュール.日割_日数 += 1
        End If

        スケジュール._s有無_初回加算 = s初回加算
        スケジュール._s有無_サービス提供責任者減算 = s事業所体制
        スケジュール._s生活機能向上連携加算 = s生活機能向上連携

        スケジュール.サービスコード = sサービスコード

        Dim sErr As String = ""

        ' The check is told whether this entry is a flat monthly service, meaning neither
        ' count-based nor daily. If the check fails, the public-expense mid-month message becomes
        ' the error.
        If f_Check公費月途中と月額サービス(Me.請求_利用者情報, スケジュール.Is日割タイプ, Mid(mData.スケジュールデータ.サービス種類, 1, 2), "", Not (CType(mData.スケジュールデータ, c月間スケジュールA2_訪問型サービス独自).Is回数タイプ Or is日割)) Then
        Else
            sErr = f_Show公費が月途中と月額サービス_メッセージ(Me.請求_利用者情報)
        End If

        ' On error the message is shown, the unit label is cleared and the schedule is not
        ' rebuilt. On success mData.スケジュールデータ is replaced by a newly built schedule, so the local
        ' variable no longer refers to it.
        If sErr <> "" Then
            スケジュール.ErrMsg = sErr

            With Me.クライアントForm
                .lblMsg.Text = sErr
                .lbl単位数.Text = ""
                .picタイトル.Refresh()
            End With
        Else
            mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
        End If

        スケジュール = Nothing

        ' The guard is released on both paths. An exception before this point would leave it set,
        ' and later events would then be ignored.
        mIsScreen2Dataの処理中 = False

        Return True

    End Function

    ''' <summary>
    ''' 「事業所選択」完了時に初期値を設定する
    ''' </summary>
    ''' <remarks></remarks>
    Dim mサービス提供責任者２級減算_デフォルト値 As String

    ''' <summary>
    ''' The default for the responsible-person reduction is stored before the guard check. That way
    ''' a call made during initial display still records it. From the cutoff on, the default is
    ''' always empty.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)

        '2019/4/1 サービス提供責任者体制加算廃止
        If d日付関係.西暦YM_Int(mData.請求_利用者情報.請求年月_月初) >= 201904 Then
            mサービス提供責任者２級減算_デフォルト値 = ""
        Else
            mサービス提供責任者２級減算_デフォルト値 = jjV2.詳細_訪問型サービスA2_サービス提供責任者体制
        End If

        ' During initial display or a recomputation, only the default is stored. The checkboxes
        ' are left alone.
        If mIsScreen2Dataの処理中 Then
            Return
        End If

        Dim スケジュール As c月間スケジュールA2_訪問型サービス独自

        With クライアントForm
            スケジュール = CType(mData.スケジュールデータ, c月間スケジュールA2_訪問型サービス独自)

            ' The initial-addition check is re-evaluated against the newly chosen office, starting
            ' from the current checkbox state.
            .chk初回加算.Checked = Me.check初回加算_事業所変更時(.chk初回加算.Checked, Me.m初回加算事業所リスト, スケジュール.FK_事業所)

            'サービス提供責任者体制
            Dim isブラインドON As Boolean = True

            ' isブラインドON ends up True only when the debug flag is set. Before the cutoff, the
            ' reduction checkbox is enabled only in the normal case.
            If IsDebug_吹き出しで自社の事業所体制を無効にする = False Then
                isブラインドON = False
            End If

            If d日付関係.西暦YM_Int(Me.mData.請求_利用者情報.請求年月_月初) < 201904 Then
                .chkサービス提供責任者減算.Enabled = Not isブラインドON

            End If
            ' The checkbox follows the office's stored setting. It is checked only when that
            ' setting converts to 2.
            .chkサービス提供責任者減算.Checked = 2 = ToInt(mサービス提供責任者２級減算_デフォルト値, False)

            '2017/4
            If Not クライアントForm.chk生活機能向上連携加算.Checked Then
                s_set生活機能向上加算_デフォルト値()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Only the newly checked radio is handled, so the unchecked partner in a group does not
    ''' recompute a second time. The reduction checkbox is not a RadioButton, so it is handled both
    ''' when checked and when unchecked.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(sender As Object, e As EventArgs)

        If TypeOf sender Is RadioButton Then
            If Not CType(sender, RadioButton).Checked Then
                Exit Sub
            End If
        End If

        If mIsScreen2Dataの処理中 Then Exit Sub

        ' If the user unchecks the reduction while the office default is 2 and an office is set, a
        ' notice is shown. The change is still accepted.
        With Me.クライアントForm
            'サービス提供責任者体制
            If sender.Equals(.chkサービス提供責任者減算) AndAlso Not .chkサービス提供責任者減算.Checked Then
                If 2 = ToInt(Me.mサービス提供責任者２級減算_デフォルト値, False) Then
                    If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                        Me.ShowMsg("事業所情報の「サービス提供責任者体制(2.あり)」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End With

        ' Recomputes, then refreshes the office list, because pattern, unit and reduction choices
        ' can affect which offices are listed.
        Me.InvokeScreen2Data()
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Unlike the radio handler, this recomputes before filtering out unchecked radios. Switching
    ''' categories therefore triggers a recompute for both the old and the new radio.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)

        If Not mIsScreen2Dataの処理中 Then
            InvokeScreen2Data()
        End If

        If TypeOf sender Is RadioButton Then
            If Not CType(sender, RadioButton).Checked Then
                Exit Sub
            End If
        End If

        ' Count-based categories disable the monthly/daily unit controls. Categories Ⅰ to Ⅲ enable
        ' them again.
        With クライアントForm
            If sender.Equals(.radio訪問介護費区分_4) OrElse
            sender.Equals(.radio訪問介護費区分_5) OrElse
            sender.Equals(.radio訪問介護費区分_6) OrElse
            sender.Equals(.radio訪問介護費区分_短時間サービス) Then
                Me.changeControl(False)
            ElseIf sender.Equals(.radio訪問介護費区分_1) OrElse
            sender.Equals(.radio訪問介護費区分_2) OrElse
            sender.Equals(.radio訪問介護費区分_3) Then
                Me.changeControl(True)
            End If
        End With
    End Sub

    ''' <summary>
    ''' 月単位・日割のコントロールをdisabledにする
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub changeControl(ByVal e As Boolean)
        ' Disabling always turns off the day combos. Enabling turns them on only while daily
        ' proration is checked. The monthly-unit label follows the same flag.
        With クライアントForm
            .pnl給付単位.Enabled = e

            If Not e OrElse (e AndAlso .radio給付単位_日割り.Checked) Then
                .cmb日割_開始日.Enabled = e
                .cmb日割_終了日.Enabled = e
            End If
            .lbl月単位情報.Visible = e
        End With
    End Sub

    ''' <summary>
    ''' コントロールのイベントをHAndlesでつけるとエラーになる（Debugビルド外しでも）
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddHandler_Sub()
        ' Pattern, unit and reduction controls go to the filtering radio handler. Categories, day
        ' combos and bonus controls go to the value handler.
        With クライアントForm
            AddHandler .radioパターン1.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radioパターン2.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radioパターン3.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radioパターン4.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radioパターン5.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radio給付単位_１ヶ月.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radio給付単位_日割り.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed

            AddHandler .radio訪問介護費区分_1.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio訪問介護費区分_2.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio訪問介護費区分_3.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio訪問介護費区分_4.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio訪問介護費区分_5.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio訪問介護費区分_6.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio訪問介護費区分_短時間サービス.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .chk初回加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk生活機能向上連携加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb生活機能向上連携加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb生活機能向上連携加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb生活機能向上連携加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chkサービス提供責任者減算.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        End With


    End Sub

    ''' <summary>
    ''' After the base handler processes the time text, the schedule is recomputed unless the guard
    ''' is set.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)

        If Not mIsScreen2Dataの処理中 Then
            InvokeScreen2Data()
        End If
    End Sub

    Public Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As Date, ByVal dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)

        ' Focus moves to the calendar after the base click handling, and the schedule is then
        ' recomputed.
        sender.Focus()

        If Not mIsScreen2Dataの処理中 Then
            InvokeScreen2Data()
        End If
    End Sub
    ''' <summary>
    ''' Sets the default for the function-improvement link bonus. The default comes from the weekly
    ''' or monthly schedule list for the same office, and the controls passed depend on the billing
    ''' month. At or after the cutoff, the none/Ⅱ/Ⅰ radios are passed; before it, only the checkbox.
    ''' In both cases one slot is Nothing.
    ''' </summary>
    Private Sub s_set生活機能向上加算_デフォルト値()

        Dim スケジュール As c月間スケジュールA2_訪問型サービス独自
        スケジュール = CType(mData.スケジュールデータ, c月間スケジュールA2_訪問型サービス独自)

        With クライアントForm
            If d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初) >= 201810 Then
                If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                    Me.mData.s_Set月単位加算のデフォルト値_週間スケジュールリストから(スケジュール.FK_事業所, c吹き出し_データ_共通.en加算_定義名.種類A2_生活機能向上加算, .rb生活機能向上連携加算_なし, Nothing, .rb生活機能向上連携加算_Ⅱ, .rb生活機能向上連携加算_Ⅰ, スケジュール._sパターン_生活機能向上加算)
                Else
                    Me.mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(スケジュール.FK_事業所, c吹き出し_データ_共通.en加算_定義名.種類A2_生活機能向上加算, .rb生活機能向上連携加算_なし, Nothing, .rb生活機能向上連携加算_Ⅱ, .rb生活機能向上連携加算_Ⅰ, スケジュール._sパターン_生活機能向上加算)
                End If

            Else
                If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                    Me.mData.s_Set月単位加算のデフォルト値_週間スケジュールリストから(スケジュール.FK_事業所, c吹き出し_データ_共通.en加算_定義名.種類A2_生活機能向上加算, .chk生活機能向上連携加算, Nothing, Nothing, Nothing, スケジュール._sパターン_生活機能向上加算)
                Else
                    Me.mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(スケジュール.FK_事業所, c吹き出し_データ_共通.en加算_定義名.種類A2_生活機能向上加算, .chk生活機能向上連携加算, Nothing, Nothing, Nothing, スケジュール._sパターン_生活機能向上加算)
                End If

            End If
        End With

    End Sub

    Public Overrides Sub btnOK_Click_Extra()
        ' Only monthly mode writes the forced monthly-unit flag back. This pairs with the value
        ' read in 初期表示処理.
        If データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
            Me.請求_利用者情報._p予定または実績_月単位情報DBデータ.対象_A2_有無_強制月単位 = Me.mIs強制で月単位の算定
        End If
    End Sub
End Class
