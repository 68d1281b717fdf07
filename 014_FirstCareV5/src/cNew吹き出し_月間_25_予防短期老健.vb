' Runs a popup screen for editing one monthly schedule entry. It ties the shared popup base class
' to a concrete form, fills per-day lists from the passed schedule and user info, and keeps the
' schedule object in step with the form's add-on controls. The constructor creates the form,
' registers handlers and loads the lists. クライアントForm_Myプログラム開始 then initialises controls and calls
' 初期表示処理, which restores saved choices and runs the first recalculation. Control changes lead into
' InvokeScreen2Data, which writes the add-on strings and the per-day rehab string into the
' schedule and has the base class rebuild it and compute units. The flag mIsScreen2Dataの処理中 starts
' True so that events raised during setup are ignored, and it blocks re-entry while a
' recalculation is running.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports FCLib

Public Class cNew吹き出し_月間_25_予防短期老健
    Inherits c吹き出し_画面_共通

    ''' <summary>
    ''' Declared WithEvents and also published through Run.クライアントForm, so other code reaches this
    ''' same form instance.
    ''' </summary>
    Public WithEvents クライアントForm As fNew吹き出し_25_予防短期老健
    '========================================================================================
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Care level for each day of the month, indexed 1 to 31 with index 0 unused. It is copied once
    ''' in the constructor and read when a new schedule is built for a start date.
    ''' </summary>
    Dim m要介護度リスト(31) As String
    ''' <summary>
    ''' Indexed 1 to 31. It stays all False when no date list is passed in. Otherwise the
    ''' constructor's two scans set it True only at the first and the last True day of the passed
    ''' list.
    ''' </summary>
    Dim m提供票日付リスト() As Boolean '新規追加時に　選択しておかしくない日
    ''' <summary>
    ''' Selection state of the per-day rehab calendar (MyCalendar1), indexed 1 to 31. The
    ''' constructor, the select-whole-period handler and show個別リハ_カレンダー write it, and it is pushed
    ''' to the calendar as its selected-day list.
    ''' </summary>
    Dim m個別リハ用日付リスト(31) As Boolean
    ''' <summary>
    ''' Starts True so that every handler returns early while the constructor and 初期表示処理 set
    ''' controls. 初期表示処理 clears it just before the first real recalculation.
    ''' </summary>
    Dim mIsScreen2Dataの処理中 As Boolean = True
    ''' <summary>
    ''' Facility defaults for the three add-ons. The default-setting method always stores them, even
    ''' when it skips updating the controls. Value_Changed compares user choices against them.
    ''' </summary>
    Dim m体制維持Ⅰ_デフォルト値 As String
    Dim m体制維持Ⅱ_デフォルト値 As String
    Dim m在宅復帰在宅療養支援機能加算_デフォルト値 As String
    ''' <summary>
    ''' ByRef parameters are only read here. The order matters: handlers are attached before mData
    ''' exists, which works only because the processing flag is still True and every handler returns
    ''' early.
    ''' </summary>
    Sub New(ByRef iスケジュールデータ As cNew月間スケジュール25_予防短期老健, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean)
        ' The first two characters of the schedule's service type select which facilities the
        ' facility list offers.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)
        クライアントForm = New fNew吹き出し_25_予防短期老健 'インスタンスの生成
        ' Keeps the previously active client form before this popup's form takes its place in Run.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        AddHandler_Sub()

        ' The control list comes from the base class, so the base class can address the controls
        ' exposed by the overriding properties below.
        mData = New c吹き出し_データ_共通(MyBase.CreateControlList(), riyosyaInf, iスケジュールデータ, Nothing)
        ReDim m提供票日付リスト(31) '新規用(false)
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = True
            ' The forward scan copies days up to and including the first True day. The backward
            ' scan does the same from day 31. Every day copied before the stop is False, so only
            ' the two end days become True.
            For i = 1 To 31 '実績用(true)
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                If i提供票_日付リスト(i) Then Exit For
            Next
            For i = 31 To 1 Step -1
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                If i提供票_日付リスト(i) Then Exit For
            Next
        End If
        For i = 1 To 31 '要介護度保持
            m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next

        '個別リハ_contorolListを使った初期化は必要だが、初期表示は別タイミングでInitControls()が終わったから実行
        If "" <> iスケジュールデータ._s個別リハ_日付リスト Then
            For i = 1 To 31
                m個別リハ用日付リスト(i) = ("1" = Mid(iスケジュールデータ._s個別リハ_日付リスト, (i + 1), 1))
            Next
        Else
            Dim i As Integer
            ' With no stored day string, every day from the start day-of-month to the end
            ' day-of-month gets the same value. That value is True only when the rehab setting
            ' begins with "2". For example, start on the 3rd and end on the 5th marks days 3, 4
            ' and 5.
            For i = fc.d日付関係.日付D_Int(iスケジュールデータ.サービス開始_日時) To fc.d日付関係.日付D_Int(iスケジュールデータ.サービス終了_日時)
                m個別リハ用日付リスト(i) = ("2" = Mid(iスケジュールデータ._s個別リハ, 1, 1))
            Next i
        End If
    End Sub

    '================================================================================================================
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
    ''' This screen has no start or end time input, so both time slots return Nothing.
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
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As RadioButton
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
    ''' This screen has no weekly weekday value, so Nothing is returned.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return Nothing
        End Get
    End Property
    '========================================================================================

    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim iSch As cNew月間スケジュール25_予防短期老健 = Nothing
        Dim i要介護度 As String
        Dim orgSc = CType(mData.スケジュールデータ, cNew月間スケジュール25_予防短期老健)
        ' The care level comes from the start date's day of month. For example, a start on the
        ' 14th reads m要介護度リスト(14).
        i要介護度 = m要介護度リスト(fc.d日付関係.日付D_Int(サービス開始日時))
        ' The two staff-improvement add-ons come from base-class members, not from orgSc, so they
        ' reflect the current screen selection.
        iSch = New cNew月間スケジュール25_予防短期老健(ToInt(orgSc.サービス種類, False),
                True, orgSc.更新キー,
                jjV2,
                mData.請求_利用者情報.公費リスト,
                サービス開始日時, サービス終了日時, i要介護度,
                orgSc._s居住の種類,
                orgSc._s個別リハ, orgSc._s個別リハ_日付リスト, orgSc._s療養食, orgSc._s送迎,
                orgSc._s夜勤職員配置加算, orgSc._s認知症行動心理症状緊急対応,
                orgSc._s有無_30日超過, orgSc.対象_XX_減算指定, orgSc._s夜勤勤務条件基準外, orgSc._sユニットケア体制未整備,
                orgSc._s療養体制維持特別加算Ⅰ,
                orgSc.対象_XX_サービス提供体制強化, orgSc.Is若年性認知症利用者受入加算, 加算_介護職員処遇改善加算,
                  orgSc._s認知症専門ケア加算, orgSc._s療養体制維持特別加算Ⅱ, orgSc._s在宅復帰在宅療養支援機能加算,
                orgSc._s療養食_日付リスト, 加算_介護職員等特定処遇改善加算)

        Return iSch
    End Function

    ''' <summary>
    ''' InitContorols must finish before 初期表示処理, because the rehab calendar setup relies on the
    ''' initialised controls.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            InitContorols()
            .dateカレンダー.Visible = True
        End With
        初期表示処理()
    End Sub
    '非表示開始からのイベント変わる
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
    ''' isNew does not affect the result. Only the two base-class add-on checks decide it, and
    ''' either one failing rejects the data.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        If is介護職員処遇改善加算_算定値_未設定() Then Return False
        If is介護職員等特定処遇改善加算_算定要件NG() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' errItems is replaced by a new empty list that the caller sees through ByRef, and the
    ''' function returns True.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        _Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        事業所情報_プロパティ_確認 = True
        Dim fieldName As String
        fieldName = "減算指定"
        With CType(mData.スケジュールデータ, cNew月間スケジュール25_予防短期老健)
            With iキャッシュ_データ
            End With
        End With
    End Function

    Public Sub 初期表示処理()
        With クライアントForm
            Dim sch As cNew月間スケジュール25_予防短期老健
            Dim cach事業所 As cCashJigyosyo
            sch = CType(mData.スケジュールデータ, cNew月間スケジュール25_予防短期老健)
            '========================================================================-
            '   特別加算等初期表示
            '========================================================================-
            If "" <> sch.FK_事業所 Then
                cach事業所 = mCashManager.Get_サービス事業所情報_PK_Key(sch.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(cach事業所)
            End If
            ' A first character of "2" means selected. This matches the "2.あり" that
            ' InvokeScreen2Data writes.
            .chk療養体制維持特別加算Ⅰ.Checked = "2" = Mid(sch._s療養体制維持特別加算Ⅰ, 1, 1)
            .chk療養体制維持特別加算Ⅱ.Checked = "2" = Mid(sch._s療養体制維持特別加算Ⅱ, 1, 1)
            ' An integer value of 2 selects Ⅰ and 3 selects Ⅱ, mirroring the "2.Ⅰ" and "3.Ⅱ"
            ' strings written back. Any other value, including empty, selects なし.
            Select Case ToInt(sch._s在宅復帰在宅療養支援機能加算, False)
                Case 2
                    .rb在宅復帰在宅療養支援機能加算_Ⅰ.Checked = True
                Case 3
                    .rb在宅復帰在宅療養支援機能加算_Ⅱ.Checked = True
                Case Else
                    .rb在宅復帰在宅療養支援機能加算_なし.Checked = True
            End Select
            '========================================================================-
            '   共通初期表示処理
            '========================================================================-
            初期表示_共通(m提供票日付リスト)
            mIsScreen2Dataの処理中 = False '次の呼び出しはイベント処理化するのでそのときは正常に動かないための事前設定
            With .MyCalendar1
                ._MyIs日付複数選択可 = True
                ' The calendar must show m個別リハ用日付リスト before the recalculation, because
                ' InvokeScreen2Data reads the calendar's selected-day list as the rehab days.
                show個別リハ_カレンダー()
            End With
            InvokeScreen2Data()
        End With
        ' Refreshes the facility list after the first recalculation has updated the schedule.
        m事業所リスト.RefreshJigyosyoList()
    End Sub
    ''' <summary>
    ''' The guard prevents recursion. Setting controls inside the rebuild can raise CheckedChanged,
    ''' which would otherwise call back in. It returns True without doing anything while a run is in
    ''' progress.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If mIsScreen2Dataの処理中 Then Return True
        mIsScreen2Dataの処理中 = True

        MyBase.InvokeScreen2Data()
        Dim サービスコード As String = ""
        Dim s特別食 As String
        Dim s個別機能訓練 As String
        Dim bl個別日付取得() As Boolean
        Dim s療養体制維持特別加算Ⅰ As String
        Dim s療養体制維持特別加算Ⅱ As String
        Dim s在宅復帰在宅療養支援機能加算 As String
        Dim i As Integer
        Dim orgSc = CType(mData.スケジュールデータ, cNew月間スケジュール25_予防短期老健)
        ' The rehab setting is always stored as "1.なし" here. The per-day string built below
        ' carries the actual rehab days.
        s個別機能訓練 = "1.なし"
        s療養体制維持特別加算Ⅰ = "1.なし"
        s療養体制維持特別加算Ⅱ = "1.なし"
        s在宅復帰在宅療養支援機能加算 = "1.なし"
        s特別食 = ""
        With クライアントForm
            ' OK stays disabled after this method. Enabling it is left to the display step that
            ' follows the recalculation.
            .btnOK.Enabled = False '2度押し回避、ミス画面は元に戻ることも多いため有効は表示後にする
            If .chk療養体制維持特別加算Ⅰ.Checked = True Then s療養体制維持特別加算Ⅰ = "2.あり"
            If .chk療養体制維持特別加算Ⅱ.Checked = True Then s療養体制維持特別加算Ⅱ = "2.あり"

            bl個別日付取得 = .MyCalendar1._My選択日リスト
            ' When neither Ⅰ nor Ⅱ is checked, the value stays "1.なし".
            If .rb在宅復帰在宅療養支援機能加算_Ⅰ.Checked Then
                s在宅復帰在宅療養支援機能加算 = "2.Ⅰ"
            Else
                If .rb在宅復帰在宅療養支援機能加算_Ⅱ.Checked Then
                    s在宅復帰在宅療養支援機能加算 = "3.Ⅱ"
                End If
            End If
        End With

        orgSc._s個別リハ = s個別機能訓練
        orgSc._s療養体制維持特別加算Ⅰ = s療養体制維持特別加算Ⅰ
        orgSc._s療養体制維持特別加算Ⅱ = s療養体制維持特別加算Ⅱ
        orgSc._s在宅復帰在宅療養支援機能加算 = s在宅復帰在宅療養支援機能加算
        ' Builds a 32-character string: one leading space, then "1" or "." for days 1 to 31. For
        ' example, selecting days 3 and 4 gives " ..11" followed by 27 dots. The constructor and
        ' btnOK_Click_Extra read day i at position i+1.
        orgSc._s個別リハ_日付リスト = " "
        For i = 1 To 31
            If bl個別日付取得(i) = True Then
                orgSc._s個別リハ_日付リスト += "1"
            Else
                orgSc._s個別リハ_日付リスト += "."
            End If
        Next

        '内部計算
        '============================================================
        orgSc.サービスコード = サービスコード
        Dim errMsg As String
        errMsg = ""
        ' errMsg is set to empty just above, so the rebuild branch is the one taken.
        If errMsg <> "" Then
            orgSc.ErrMsg = errMsg
            With クライアントForm
                .lblMsg.Text = errMsg
                .lbl単位数.Text = ""
                .picタイトル.Refresh()
            End With
        Else
            ' The base class rebuilds the schedule from the screen and computes units. The result
            ' replaces mData's schedule, so orgSc above no longer refers to the current schedule.
            mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
        End If
        ' The flag is cleared only after the rebuild, so control changes made during the rebuild
        ' are ignored.
        mIsScreen2Dataの処理中 = False
        Return True
    End Function

    ''' <summary>
    ''' Runs the base OK processing first, then trims the rehab day string to the service period.
    ''' </summary>
    Public Overrides Sub btnOK_Click_Extra()
        MyBase.btnOK_Click_Extra()

        Dim work As cNew月間スケジュール25_予防短期老健
        Dim jIdx As Integer

        Dim s個別リハ As String
        work = CType(mData.スケジュールデータ, cNew月間スケジュール25_予防短期老健)

        '個別リハ_期間とサービスコード
        s個別リハ = " "
        ' Days outside the period become "." and days inside keep their stored character. For
        ' example, with a period of the 10th to the 12th and "1" on days 5 and 11, only day 11
        ' stays "1".
        For jIdx = 1 To 31
            If (fc.d日付関係.日付D_Int(work.サービス開始_日時) <= jIdx) AndAlso (jIdx <= fc.d日付関係.日付D_Int(work.サービス終了_日時)) Then
                s個別リハ = s個別リハ + Mid(work._s個別リハ_日付リスト, (jIdx + 1), 1)
            Else
                s個別リハ = s個別リハ + "."
            End If
        Next
        work._s個別リハ_日付リスト = s個別リハ

    End Sub

    ''' <summary>
    ''' Used both when the user picks a facility and during startup. During startup the processing
    ''' flag is True, so only the three defaults are recorded.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo) 'ユーザー操作の場合と、起動時の場合と両方
        m体制維持Ⅰ_デフォルト値 = jjV2.詳細_介護予防短期老健_療養体制維持特別加算
        m体制維持Ⅱ_デフォルト値 = jjV2.詳細_介護予防短期老健_療養体制維持特別加算Ⅱ
        m在宅復帰在宅療養支援機能加算_デフォルト値 = jjV2.詳細_介護予防短期老健_在宅復帰_中黒_在宅療養支援機能加算

        If mIsScreen2Dataの処理中 Then Return

        With クライアントForm
            ' The add-on is checked only when the facility default starts with "2".
            .chk療養体制維持特別加算Ⅰ.Checked = "2" = Mid(m体制維持Ⅰ_デフォルト値, 1, 1)
            .chk療養体制維持特別加算Ⅱ.Checked = "2" = Mid(m体制維持Ⅱ_デフォルト値, 1, 1)

            ' A default other than 2 or 3 selects なし.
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

    '============================================================================================================
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 Then Return

        With クライアントForm
            If sender.Equals(.chk療養体制維持特別加算Ⅰ) Then
                If .chk療養体制維持特別加算Ⅰ.Checked Then
                    ' The warning appears only when the box is being checked, the default does not
                    ' start with "2", and the schedule has a facility assigned. Unchecking never
                    ' warns.
                    If "2" <> Mid(m体制維持Ⅰ_デフォルト値, 1, 1) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            Call showMsg("事業所情報の「療養体制維持特別加算Ⅰ(" & m体制維持Ⅰ_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If

            If sender.Equals(.chk療養体制維持特別加算Ⅱ) Then
                If .chk療養体制維持特別加算Ⅱ.Checked Then
                    If "2" <> Mid(m体制維持Ⅱ_デフォルト値, 1, 1) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            Call showMsg("事業所情報の「療養体制維持特別加算Ⅱ(" & m体制維持Ⅱ_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If

            ' Unchecking the newly checked box raises CheckedChanged again. That nested call finds
            ' the box unchecked, shows no message and runs its own recalculation before this call
            ' continues.
            If sender.Equals(クライアントForm.chk認知症行動心理症状緊急対応加算) Then
                If クライアントForm.chk認知症行動心理症状緊急対応加算.Checked Then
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
            ' Radio buttons raise CheckedChanged both for the button being cleared and the one
            ' being set. Only the set button can warn, but each event reaches the recalculation
            ' below.
            If sender.Equals(.rb在宅復帰在宅療養支援機能加算_Ⅰ) Then
                If .rb在宅復帰在宅療養支援機能加算_Ⅰ.Checked Then
                    ' A warning appears only when the facility default's integer value is not 2,
                    ' which is the value that selects Ⅰ.
                    If ToInt(m在宅復帰在宅療養支援機能加算_デフォルト値, False) <> 2 Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            Call showMsg("事業所情報の「在宅復帰・在宅療養支援機能加算(" & m在宅復帰在宅療養支援機能加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If
            If sender.Equals(.rb在宅復帰在宅療養支援機能加算_Ⅱ) Then
                If .rb在宅復帰在宅療養支援機能加算_Ⅱ.Checked Then
                    ' The same check for Ⅱ, where the matching default value is 3.
                    If ToInt(m在宅復帰在宅療養支援機能加算_デフォルト値, False) <> 3 Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            Call showMsg("事業所情報の「在宅復帰・在宅療養支援機能加算(" & m在宅復帰在宅療養支援機能加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If
        End With
        InvokeScreen2Data()
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' The なし radio button is routed to the same handler, so choosing it only triggers a
    ''' recalculation. The rehab calendar and the select-whole-period box have their own handlers.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.chk療養体制維持特別加算Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk療養体制維持特別加算Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk認知症行動心理症状緊急対応加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk若年性認知症ケア加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.MyCalendar1._MyClick, AddressOf クライアントForm_MyCalendar_Click
        AddHandler クライアントForm.chk期間内を全て加算.CheckedChanged, AddressOf クライアントForm_個別リハ_期間内全て加算
        AddHandler クライアントForm.rb在宅復帰在宅療養支援機能加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rb在宅復帰在宅療養支援機能加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rb在宅復帰在宅療養支援機能加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
    End Sub

    ''' <summary>
    ''' The base handler always runs. The recalculation is skipped while the processing flag is set.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 Then Return
        InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' A click on the main service calendar can move the service period, so after recalculating,
    ''' the rehab calendar is redrawn for the new period.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If mIsScreen2Dataの処理中 Then Return
        InvokeScreen2Data()
        Call show個別リハ_カレンダー()
    End Sub

    ''' <summary>
    ''' A click on the rehab calendar changes its selected-day list, and the recalculation reads it
    ''' to build the day string.
    ''' </summary>
    Private Sub クライアントForm_MyCalendar_Click(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        If mIsScreen2Dataの処理中 Then Return
        InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' Acts only when the box becomes checked. Unchecking leaves the selected days as they are.
    ''' </summary>
    Private Sub クライアントForm_個別リハ_期間内全て加算(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 Then Return
        If CType(sender, CheckBox).Checked = False Then Exit Sub
        ' Both service dates are required, because the loop below runs from the start day-of-month
        ' to the end day-of-month.
        If isNullDate(mData.スケジュールデータ.サービス開始_日時) OrElse isNullDate(mData.スケジュールデータ.サービス終了_日時) Then
            MsgBox("開始日と終了日を設定してください")
            Exit Sub
        End If
        Dim day As Integer
        For day = fc.d日付関係.日付D_Int(mData.スケジュールデータ.サービス開始_日時) To fc.d日付関係.日付D_Int(mData.スケジュールデータ.サービス終了_日時)
            m個別リハ用日付リスト(day) = True
        Next
        ' The calendar is redrawn before recalculating, so InvokeScreen2Data reads the newly
        ' marked days from its selection.
        show個別リハ_カレンダー()
        InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' Pushes the rehab calendar's disabled-day list, display month and selected-day list. If
    ''' either service date is missing, the disabled list stays all False and m個別リハ用日付リスト keeps its
    ''' current values.
    ''' </summary>
    Private Sub show個別リハ_カレンダー()
        Dim scd = CType(mData.スケジュールデータ, cNew月間スケジュール25_予防短期老健)
        With クライアントForm.MyCalendar1
            Dim bl無効() As Boolean
            Dim i As Integer
            ReDim bl無効(31)

            If isNullDate(scd.サービス開始_日時) = False AndAlso isNullDate(scd.サービス終了_日時) = False Then
                For i = 1 To 31
                    ' Days inside the service period are flagged in the list passed as _My無効日付リスト.
                    ' Days outside it have their selection reloaded from the stored string, where
                    ' day i is at position i+1.
                    If fc.d日付関係.日付D_Int(scd.サービス開始_日時) <= i AndAlso _
                       i <= fc.d日付関係.日付D_Int(scd.サービス終了_日時) Then
                        bl無効(i) = True
                    Else
                        If "1" = Mid(scd._s個別リハ_日付リスト, (i + 1), 1) Then
                            m個別リハ用日付リスト(i) = True
                        Else
                            m個別リハ用日付リスト(i) = False
                        End If
                    End If
                Next
            End If
            ._My無効日付リスト = bl無効
            ' The calendar opens on the first day of the user's billing month.
            ._Myデフォルト年月 = 請求_利用者情報().請求年月_月初
            ._My選択日リスト = m個別リハ用日付リスト
        End With
    End Sub

End Class
