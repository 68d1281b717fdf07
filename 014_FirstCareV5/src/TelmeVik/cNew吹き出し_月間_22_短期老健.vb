' Drives the balloon editor for one monthly cNew月間スケジュール22_短期老健 entry, binding the abstract screen
' properties of c吹き出し_画面_共通 to the controls of fNew吹き出し_22_短期老健 and syncing the schedule with the
' form in both directions. The constructor copies per-day care levels, provision-slip days and
' individual-rehab days into arrays, and 初期表示処理 then fills the controls and clears the guard flag
' mIsScreen2Dataの処理中. From then on every checkbox, radio button, calendar or time change ends in
' InvokeScreen2Data, which rewrites the schedule's code strings and rehab day string from the form
' and rebuilds the schedule through the base class. The guard flag blocks event handling until
' initial display is done and stops that rebuild from re-entering itself.
Imports FirstCareV5
Public Class cNew吹き出し_月間_22_短期老健
    Inherits c吹き出し_画面_共通

    Public WithEvents クライアントForm As fNew吹き出し_22_短期老健
    Public mData As c吹き出し_データ_共通         ''現在設定されているデータ

    ''' <summary>
    ''' Indexed by day of month 1 to 31; slot 0 is unused. Createサービス種類別スケジュール reads the care level
    ''' for the day the service starts.
    ''' </summary>
    Dim m要介護度リスト(31) As String
    ''' <summary>
    ''' Sized to 0..31 in the constructor and handed to 初期表示_共通. It stays all False when no
    ''' provision-slip list is passed in.
    ''' </summary>
    Dim m提供票日付リスト() As Boolean
    ''' <summary>
    ''' Working copy of the individual-rehab days, indexed 1 to 31. show個別リハ_カレンダー pushes it to
    ''' MyCalendar1 as the selected days, and InvokeScreen2Data reads the calendar's selection back
    ''' into the schedule string.
    ''' </summary>
    Dim m個別リハ用日付リスト(31) As Boolean
    ''' <summary>
    ''' Starts True so that events raised while the form is built and filled are ignored. 初期表示処理
    ''' clears it, and InvokeScreen2Data sets it again for the length of each rebuild.
    ''' </summary>
    Dim mIsScreen2Dataの処理中 As Boolean = True

    ''' <summary>
    ''' These facility values come from the selected facility in クライアントForm_事業所選択後のデフォルト値を設定.
    ''' Value_Changed compares against them to warn when a screen choice differs from the facility
    ''' setting.
    ''' </summary>
    Dim m施設区分 As String
    Dim m認知症ケア_デフォルト値 As String
    Dim m体制維持Ⅰ_デフォルト値 As String
    Dim m体制維持Ⅱ_デフォルト値 As String
    Dim m在宅復帰在宅療養支援機能加算_デフォルト値 As String

    Public Sub New(ByRef iスケジュールデータ As cNew月間スケジュール22_短期老健,
                   ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean)
        Dim i As Integer

        ' The first two characters of the service type filter which facilities the list offers for
        ' this balloon.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)
        クライアントForm = New fNew吹き出し_22_短期老健
        ' The form that was current is kept in SaveクライアントForm before this form takes its place in
        ' Run.クライアントForm.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        ' Handlers are attached here, before mData exists. Any event they receive this early
        ' returns at once because the guard flag starts True.
        Call AddHandler_Sub()

        '''目次通り
        mData = New c吹き出し_データ_共通(CreateControlList, riyosyaInf, iスケジュールデータ, Nothing)
        ' ReDim gives a fresh all-False array, so nothing from a previous load survives.
        ReDim m提供票日付リスト(31)
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = True
            ' Copies from day 1 forward through the first True day, then from day 31 backward
            ' through the last True day. Days strictly between those two stay False. For input
            ' with True only on days 3 and 20, entries 1-3 and 20-31 are copied, and days 4-19
            ' remain False.
            For i = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                If i提供票_日付リスト(i) Then Exit For
            Next
            ' The backward pass stops at the last True day. If the input has no True day at all,
            ' both passes copy every entry, all of which are False.
            For i = 31 To 1 Step -1
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                If i提供票_日付リスト(i) Then Exit For
            Next
        End If

        For i = 1 To 31
            m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next i

        ' A stored day string holds a leading placeholder character followed by one character per
        ' day. Day i is therefore character i+1, and "1" marks a rehab day; for example, day 3 is
        ' read from character 4.
        If "" <> iスケジュールデータ._s個別リハ_日付リスト Then
            For i = 1 To 31
                m個別リハ用日付リスト(i) = ("1" = Mid(iスケジュールデータ._s個別リハ_日付リスト, i + 1, 1))
            Next
        Else
            ' With no stored day string, every day from the start day to the end day of the
            ' service gets the same flag: True when the _s個別リハ code begins with "2". For a stay
            ' from the 5th to the 9th with code "2.あり", days 5-9 become True.
            Dim s個別 As Integer = d日付関係.日付D_Int(iスケジュールデータ.サービス開始_日時)
            Dim e個別 As Integer = d日付関係.日付D_Int(iスケジュールデータ.サービス終了_日時)
            For i = s個別 To e個別
                m個別リハ用日付リスト(i) = ("2" = Mid(iスケジュールデータ._s個別リハ, 1, 1))
            Next
        End If
    End Sub
#Region "抽象メソッドの実装"
    ''' <summary>
    ''' The overrides below give the shared base class access to this form's controls. Several of
    ''' them map to designer-named controls, such as RadioButton5 and CheckBox2, whose roles are
    ''' known only through the property name.
    ''' </summary>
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
    ''' Returns Nothing for both the start and end time fields, so base-class code reaching them
    ''' through these properties receives no control.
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

    Public Overrides ReadOnly Property 画面_短期_夜勤職員配置加算 As CheckBox
        Get
            Return クライアントForm.CheckBox2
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
            Return クライアントForm.RadioButton7
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_短期_日帰りショート As CheckBox
        Get
            Return クライアントForm.chk日帰りショート
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_短期_日帰り_4H未満 As RadioButton
        Get
            Return クライアントForm.RadioButton4
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_短期_日帰り_6H未満 As RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_短期_日帰り_8H未満 As RadioButton
        Get
            Return クライアントForm.RadioButton1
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
            Return クライアントForm.RadioButton6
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
            Return クライアントForm.rb認知症専門ケア加算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_短期_認知症専門ケア加算_Ⅰ As RadioButton
        Get
            Return クライアントForm.rb認知症専門ケア加算_Ⅰ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_短期_認知症専門ケア加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.rb認知症専門ケア加算_Ⅱ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_btn短期系_療養食加算回数設定() As Button
        Get
            Return クライアントForm.btn療養食回数設定
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl短期系_療養食加算回数() As Label
        Get
            Return クライアントForm.lbl療養食_回数
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing, so no weekday string is supplied for weekly data.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' Builds a fresh schedule object for the given start and end times. It copies every addition
    ''' code, the rehab day string and the meal day string from the current schedule, and takes both
    ''' improvement-addition selections from the base class. The care level is the one recorded for
    ''' the start day: a stay starting on the 12th uses m要介護度リスト(12).
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim ret As cNew月間スケジュール22_短期老健 = Nothing

        With CType(mData.スケジュールデータ, cNew月間スケジュール22_短期老健)
            Dim i要介護度 As String = m要介護度リスト(FCLib.fc.d日付関係.日付D_Int(サービス開始日時))
            ret = New cNew月間スケジュール22_短期老健(ToInt(.サービス種類, False), True, .更新キー,
                                                    jjV2, mData.請求_利用者情報.公費リスト,
                                                    サービス開始日時, サービス終了日時, i要介護度,
                                                    ._s居住の種類, ._s個別リハ, ._s個別リハ_日付リスト,
                                                    ._s認知症ケア, ._s有無_日帰りショート, ._s療養食,
                                                    ._s送迎, ._s夜勤職員配置加算, ._s認知症行動心理症状緊急対応,
                                                    ._s有無_30日超過, .対象_XX_減算指定, ._s夜勤勤務条件基準外,
                                                    ._sユニットケア体制未整備, ._s療養体制維持特別加算Ⅰ,
                                                    .対象_XX_サービス提供体制強化, .Is若年性認知症利用者受入加算, ._s緊急短期入所受入加算, ._s重度療養管理加算, 加算_介護職員処遇改善加算, ._s認知症専門ケア加算,
                                                    ._s療養体制維持特別加算Ⅱ,
                                                     ._s在宅復帰在宅療養支援機能加算, ._s療養食_日付リスト, 加算_介護職員等特定処遇改善加算)
        End With
        Return ret
    End Function

    ''' <summary>
    ''' Order matters here: the shared controls are initialised and the calendar is made visible
    ''' before 初期表示処理 loads values into them.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        Dim F As fNew吹き出し_22_短期老健 = クライアントForm

        Call InitContorols()
        F.dateカレンダー.Visible = True

        初期表示処理()
    End Sub

    ''' <summary>
    ''' Drops only this object's reference to the form; Run.クライアントForm is not touched here.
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
    ''' isNew is not consulted. The specified-improvement check runs only when the improvement
    ''' addition already has a value, and either failure makes the data invalid.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        If is介護職員処遇改善加算_算定値_未設定() Then
            Return False
        Else
            If is介護職員等特定処遇改善加算_算定要件NG() Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reports a conflict when the facility's dementia-care setting begins with "1" while the
    ''' dementia-care box on the form is checked. The error list is always replaced with a new list,
    ''' so callers receive only this call's messages.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        Call FCLib.fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)

        Dim ok As Boolean = True
        Dim add As String = "減算指定"
        With iキャッシュ_データ
            If "1" = Mid(.詳細_短期老健_認知症ケア加算, 1, 1) Then
                If クライアントForm.chk認知症ケア加算.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("認知症ケア加算", "なし"))
                    ok = False
                End If
            End If
        End With
        Return ok
    End Function

#End Region

    ''' <summary>
    ''' Facility defaults are applied first, while the guard flag is still True. Only the default
    ''' fields are stored at that point, and the checkboxes are not overwritten. The saved schedule
    ''' values set just after therefore decide what the form shows.
    ''' </summary>
    Public Sub 初期表示処理()
        With クライアントForm
            Dim src As cNew月間スケジュール22_短期老健 = mData.スケジュールデータ
            Dim src事業所 As cCashJigyosyo
            ' With no facility key, the default fields keep their earlier values, and
            ' Value_Changed later skips its mismatch warnings.
            If "" <> src.FK_事業所 Then
                src事業所 = mCashManager.Get_サービス事業所情報_PK_Key(src.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(src事業所)
            End If

            ' A stored code counts as set when its first character is "2", which matches the
            ' "2.あり" codes written by InvokeScreen2Data.
            .chk認知症ケア加算.Checked = "2" = Mid(src._s認知症ケア, 1, 1)
            .chk療養体制維持特別加算Ⅰ.Checked = "2" = Mid(src._s療養体制維持特別加算Ⅰ, 1, 1)
            .chk療養体制維持特別加算Ⅱ.Checked = "2" = Mid(src._s療養体制維持特別加算Ⅱ, 1, 1)

            .chk緊急短期入所受入加算.Checked = "2" = Mid(src._s緊急短期入所受入加算, 1, 1)
            .CheckBox4.Checked = "2" = Mid(src._s重度療養管理加算, 1, 1)
            ' A stored value of 2 selects Ⅰ and 3 selects Ⅱ, matching the "2.Ⅰ" and "3.Ⅱ" codes
            ' written back. Any other value, including an empty one, selects なし.
            Select Case ToInt(src._s在宅復帰在宅療養支援機能加算, False)
                Case 2
                    .rb在宅復帰在宅療養支援機能加算_Ⅰ.Checked = True
                Case 3
                    .rb在宅復帰在宅療養支援機能加算_Ⅱ.Checked = True
                Case Else
                    .rb在宅復帰在宅療養支援機能加算_なし.Checked = True
            End Select

            Call 初期表示_共通(m提供票日付リスト)
            ' The flag is cleared before the calendar is filled and before the rebuild. If it were
            ' cleared later, the InvokeScreen2Data call below would return without doing anything.
            mIsScreen2Dataの処理中 = False
            With .MyCalendar1
                ' Allows several days to be picked at once, since the rehab days are a set rather
                ' than a single date.
                ._MyIs日付複数選択可 = True
                Call show個別リハ_カレンダー()
            End With

            '個別リハ数予定・実績
            Call InvokeScreen2Data()

        End With

        ' The facility list is refreshed after the schedule has been rebuilt from the restored
        ' values.
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Returns at once when a rebuild is already running. This also covers the CheckedChanged
    ''' events raised by its own callees. The flag is reset at the end, so the method always returns
    ''' True.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean

        If mIsScreen2Dataの処理中 Then Return True
        mIsScreen2Dataの処理中 = True

        MyBase.InvokeScreen2Data()

        Dim sermCode As String = ""
        Dim i As Integer
        Dim 個別リハビリ As String
        Dim 認知症ケア As String
        Dim 療養体制維持Ⅰ As String
        Dim 療養体制維持Ⅱ As String
        Dim 緊急短期入所受入加算 As String
        Dim 重度療養管理加算 As String
        Dim is個別日リスト() As Boolean
        Dim 在宅復帰在宅療養支援機能加算 As String
        Dim Is療養食 As String
        ' Every code starts at its "なし" value and is raised only from the current control state.
        ' The stored strings therefore always reflect the form, never earlier values.
        With CType(mData.スケジュールデータ, cNew月間スケジュール22_短期老健)
            個別リハビリ = "1.なし"
            認知症ケア = "1.なし"
            療養体制維持Ⅰ = "1.なし"
            療養体制維持Ⅱ = "1.なし"
            緊急短期入所受入加算 = "1.なし"
            重度療養管理加算 = "1.なし"
            在宅復帰在宅療養支援機能加算 = "1.なし"
            Is療養食 = ""
            With クライアントForm
                ' OK stays disabled here; the rebuild at the end is then responsible for the
                ' button's final state.
                .btnOK.Enabled = False

                If .chk認知症ケア加算.Checked Then 認知症ケア = "2.あり"
                If .chk療養体制維持特別加算Ⅰ.Checked Then 療養体制維持Ⅰ = "2.あり"
                If .chk療養体制維持特別加算Ⅱ.Checked Then 療養体制維持Ⅱ = "2.あり"
                ' The calendar's selection array is read with indexes 1 to 31 below, so it must
                ' hold at least 32 entries.
                is個別日リスト = .MyCalendar1._My選択日リスト
                If .chk緊急短期入所受入加算.Checked Then 緊急短期入所受入加算 = "2.あり"
                If .CheckBox4.Checked Then 重度療養管理加算 = "2.あり"
                If .rb在宅復帰在宅療養支援機能加算_Ⅰ.Checked Then
                    在宅復帰在宅療養支援機能加算 = "2.Ⅰ"
                ElseIf .rb在宅復帰在宅療養支援機能加算_Ⅱ.Checked Then
                    在宅復帰在宅療養支援機能加算 = "3.Ⅱ"
                End If
            End With

            ._s個別リハ = 個別リハビリ
            ._s認知症ケア = 認知症ケア
            ._s療養体制維持特別加算Ⅰ = 療養体制維持Ⅰ
            ._s療養体制維持特別加算Ⅱ = 療養体制維持Ⅱ
            ._s緊急短期入所受入加算 = 緊急短期入所受入加算
            ._s重度療養管理加算 = 重度療養管理加算
            ._s在宅復帰在宅療養支援機能加算 = 在宅復帰在宅療養支援機能加算

            ' Rebuilds the string as a leading space plus one character per day, "1" for a
            ' selected day and "." otherwise, for a total of 32 characters. With only days 2 and 4
            ' selected it begins " .1.1".
            ._s個別リハ_日付リスト = " "
            For i = 1 To 31
                If is個別日リスト(i) Then
                    ._s個別リハ_日付リスト &= "1"
                Else
                    ._s個別リハ_日付リスト &= "."
                End If
            Next

            .サービスコード = sermCode
            Dim ErrMsg As String = ""
            If ErrMsg <> "" Then
                .ErrMsg = ErrMsg
                With クライアントForm
                    .lblMsg.Text = ErrMsg
                    .lbl単位数.Text = ""
                    .picタイトル.Refresh()
                End With
            Else
                ' The schedule object is replaced by the one the base class rebuilds and prices,
                ' so references to the old object no longer see later changes.
                mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
            End If
        End With

        mIsScreen2Dataの処理中 = False

        Return True
    End Function

    ''' <summary>
    ''' After the base OK handling, rehab days outside the service period are blanked to ".". For a
    ''' stay from the 5th to the 10th, only characters 6 to 11 of the string are carried over, and
    ''' the leading space is kept.
    ''' </summary>
    Public Overrides Sub btnOK_Click_Extra()
        MyBase.btnOK_Click_Extra()

        Dim スケジュールデータ As cNew月間スケジュール22_短期老健 = mData.スケジュールデータ
        Dim 個別Str As String = " "
        With スケジュールデータ
            For i As Integer = 1 To 31
                If (d日付関係.日付D_Int(.サービス開始_日時) <= i) AndAlso (d日付関係.日付D_Int(.サービス終了_日時) >= i) Then
                    個別Str &= Mid(._s個別リハ_日付リスト, i + 1, 1)
                Else
                    個別Str &= "."
                End If
            Next
            ._s個別リハ_日付リスト = 個別Str

        End With

    End Sub
    ''' <summary>
    ''' The default fields are always stored, but the form is changed only when the guard flag is
    ''' clear, which means after initial display.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        With jjV2
            m施設区分 = .詳細_短期老健_施設区分
            m認知症ケア_デフォルト値 = .詳細_短期老健_認知症ケア加算
            m体制維持Ⅰ_デフォルト値 = .詳細_短期老健_療養体制維持特別加算
            m体制維持Ⅱ_デフォルト値 = .詳細_短期老健_療養体制維持特別加算Ⅱ
            m在宅復帰在宅療養支援機能加算_デフォルト値 = .詳細_短期老健_在宅復帰_中黒_在宅療養支援機能加算
        End With

        If mIsScreen2Dataの処理中 Then Exit Sub

        With クライアントForm
            ' Dementia care is never switched on from the facility: the current check survives
            ' only when the facility value converts to 2, and otherwise it is cleared.
            .chk認知症ケア加算.Checked = IIf(ToInt(m認知症ケア_デフォルト値, False) <> 2, False, .chk認知症ケア加算.Checked)
            .chk療養体制維持特別加算Ⅰ.Checked = "2" = Mid(m体制維持Ⅰ_デフォルト値, 1, 1)
            .chk療養体制維持特別加算Ⅱ.Checked = "2" = Mid(m体制維持Ⅱ_デフォルト値, 1, 1)
            ' A facility value other than 2 or 3 selects なし.
            Select Case ToInt(m在宅復帰在宅療養支援機能加算_デフォルト値, False)
                Case 2
                    .rb在宅復帰在宅療養支援機能加算_Ⅰ.Checked = True
                Case 3
                    .rb在宅復帰在宅療養支援機能加算_Ⅱ.Checked = True
                Case Else
                    .rb在宅復帰在宅療養支援機能加算_なし.Checked = True
            End Select
        End With

    End Sub
    ''' <summary>
    ''' Shared handler for all additions on this screen. It warns when a choice differs from the
    ''' facility setting (only when a facility is set), enforces pairs that cannot be claimed
    ''' together, and then rebuilds the schedule.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 Then Exit Sub

        With クライアントForm
            If sender.Equals(.chk認知症ケア加算) Then
                If .chk認知症ケア加算.Checked Then
                    If "2" <> Mid(m認知症ケア_デフォルト値, 1, 1) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「認知症ケア(" & m認知症ケア_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If
            If sender.Equals(.chk療養体制維持特別加算Ⅰ) Then
                If .chk療養体制維持特別加算Ⅰ.Checked Then
                    If "2" <> Mid(m体制維持Ⅰ_デフォルト値, 1, 1) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「療養体制維持特別加算Ⅰ(" & m体制維持Ⅰ_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If

            If sender.Equals(.chk療養体制維持特別加算Ⅱ) Then
                If .chk療養体制維持特別加算Ⅱ.Checked Then
                    If "2" <> Mid(m体制維持Ⅱ_デフォルト値, 1, 1) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「療養体制維持特別加算Ⅱ(" & m体制維持Ⅱ_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If

            ' Clearing a conflicting box raises CheckedChanged again and re-enters this handler
            ' with that box unchecked. Only the rebuild and the list refresh at the end apply to
            ' that nested call.
            If sender.Equals(クライアントForm.chk緊急短期入所受入加算) Then
                If クライアントForm.chk緊急短期入所受入加算.Checked Then
                    If クライアントForm.chk認知症行動心理症状緊急対応加算.Checked Then
                        MsgBox("緊急短期入所受入加算と、認知症行動・心理症状緊急対応加算は、同時には算定できません。")
                        クライアントForm.chk緊急短期入所受入加算.Checked = False
                    End If
                End If
            End If

            ' The emergency dementia addition is checked against both the emergency-admission
            ' addition and the young-onset dementia addition. Either one being on clears it.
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
            ' Ⅰ is compared with facility value 2 and Ⅱ with value 3, the same mapping that 初期表示処理
            ' and the default handler use.
            If sender.Equals(.rb在宅復帰在宅療養支援機能加算_Ⅰ) Then
                If .rb在宅復帰在宅療養支援機能加算_Ⅰ.Checked Then
                    If ToInt(m在宅復帰在宅療養支援機能加算_デフォルト値, False) <> 2 Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「在宅復帰・在宅療養支援機能加算(" & m在宅復帰在宅療養支援機能加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If
            If sender.Equals(.rb在宅復帰在宅療養支援機能加算_Ⅱ) Then
                If .rb在宅復帰在宅療養支援機能加算_Ⅱ.Checked Then
                    If ToInt(m在宅復帰在宅療養支援機能加算_デフォルト値, False) <> 3 Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「在宅復帰・在宅療養支援機能加算(" & m在宅復帰在宅療養支援機能加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If

        End With

        InvokeScreen2Data()

        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' The rehab calendar and the fill-period box have their own handlers, while every addition
    ''' control shares Value_Changed. All three 在宅復帰 radio buttons are wired, so a switch to なし also
    ''' triggers a rebuild.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .chk認知症ケア加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk療養体制維持特別加算Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk療養体制維持特別加算Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .MyCalendar1._MyClick, AddressOf クライアントForm_MyCalendar_Click
            AddHandler .chk期間内を全て加算.CheckedChanged, AddressOf クライアントForm_個別リハ_期間内全て加算

            AddHandler .chk緊急短期入所受入加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk認知症行動心理症状緊急対応加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk若年性認知症ケア加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .CheckBox4.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .rb在宅復帰在宅療養支援機能加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb在宅復帰在宅療養支援機能加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .rb在宅復帰在宅療養支援機能加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed

        End With

    End Sub

    ''' <summary>
    ''' The base-class handling always runs, even while the guard flag is set; only the rebuild is
    ''' skipped.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)

        If mIsScreen2Dataの処理中 Then Exit Sub

        ''個別リハのセット
        Call InvokeScreen2Data()


    End Sub

    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList As Boolean())
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)

        If mIsScreen2Dataの処理中 Then Exit Sub

        ' The rebuild runs first so that the calendar's current selection is written into the day
        ' string. show個別リハ_カレンダー then reloads the days outside the period from that string without
        ' losing the user's picks.
        Call InvokeScreen2Data()
        Call show個別リハ_カレンダー()

    End Sub

    Private Sub クライアントForm_MyCalendar_Click(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        If mIsScreen2Dataの処理中 Then Exit Sub
        '個別リハ数予定・実績
        Call InvokeScreen2Data()

    End Sub

    ''' <summary>
    ''' Only checking the box has an effect; unchecking it leaves the day list as it is.
    ''' </summary>
    Private Sub クライアントForm_個別リハ_期間内全て加算(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 Then Exit Sub

        'チェックされた
        If Not CType(sender, CheckBox).Checked Then Exit Sub

        With mData.スケジュールデータ
            If mAdo.isNullDate(.サービス開始_日時) OrElse mAdo.isNullDate(.サービス終了_日時) Then
                MsgBox("開始日と終了日を設定してください")
                Exit Sub
            End If

            Dim s個別 As Integer = d日付関係.日付D_Int(.サービス開始_日時)
            Dim e個別 As Integer = d日付関係.日付D_Int(.サービス終了_日時)
            ' Every day from the start day to the end day is marked, including days that were
            ' already marked. show個別リハ_カレンダー reloads only days outside the period, so these marks
            ' survive until the rebuild stores them.
            For i As Integer = s個別 To e個別
                m個別リハ用日付リスト(i) = True
            Next
            Call show個別リハ_カレンダー()

            '個別リハ数予定・実績
            Call InvokeScreen2Data()

        End With

    End Sub
    ''' <summary>
    ''' Days inside the service period go into the disabled list, and their working flags are left
    ''' unchanged. Days outside the period are reloaded from the stored day string. When either date
    ''' is empty, nothing is disabled and the working flags are pushed to the calendar as they are.
    ''' </summary>
    Private Sub show個別リハ_カレンダー()
        With CType(mData.スケジュールデータ, cNew月間スケジュール22_短期老健)
            Dim キャリブレーションカレンダー As MyCalendar = クライアントForm.MyCalendar1
            Dim 選択不能リスト(0 To 31) As Boolean

            If mAdo.isNullDate(.サービス開始_日時) OrElse mAdo.isNullDate(.サービス終了_日時) Then
            Else
                For i As Integer = 1 To 31
                    ' Uses the same day-to-character mapping as the other methods, so day i is
                    ' read from character i+1. For example, day 7 is "1" when character 8 of the
                    ' string is "1".
                    If (d日付関係.日付D_Int(.サービス開始_日時) <= i) AndAlso (d日付関係.日付D_Int(.サービス終了_日時) >= i) Then
                        選択不能リスト(i) = True
                    Else
                        '予定サービス
                        If "1" = Mid(._s個別リハ_日付リスト, i + 1, 1) Then
                            m個別リハ用日付リスト(i) = True
                        Else
                            m個別リハ用日付リスト(i) = False
                        End If
                    End If
                Next
            End If
            With キャリブレーションカレンダー
                ._My無効日付リスト = 選択不能リスト
                ' The calendar shows the billing month of the user's record, starting from its
                ' first day.
                ._Myデフォルト年月 = 請求_利用者情報().請求年月_月初
                ._My選択日リスト = m個別リハ用日付リスト
            End With
        End With
    End Sub

End Class
