' Edits one monthly schedule entry for short-term use of the nursing small-scale multifunctional
' service in a popup form, on top of the shared popup base class. The constructor creates the
' form, makes it the current client form, hooks the date and checkbox events, and builds mData
' around the passed schedule record. It also copies the per-day care levels and the provider-sheet
' day flags. クライアントForm_Myプログラム開始 sets up the controls and then calls 初期表示処理, which fills the form
' and ends with InvokeScreen2Data. After that, each control change reruns InvokeScreen2Data: it
' writes the screen back into the record, checks the period and the entry and exit dates, and
' either shows an error or rebuilds the schedule and its units. Two flags, the base
' IsScreen2Dataの処理中 and the private mIsScreen2Dataの処理中, stop change events from re-entering that
' update while controls are being filled.
Imports FCLib
Imports FcLib_MultiGrid

Public Class c吹き出し_月間_79_看護小規模多機能_短期利用
    Inherits c吹き出し_画面_共通


    ''' <summary>
    ''' The constructor also installs this form as Run.クライアントForm, after keeping the previous one in
    ''' Run.SaveクライアントForm.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_79_看護小規模多機能_短期利用
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' True only when a provider-sheet day list was passed to the constructor; in that case the
    ''' calendar is disabled and the days come from m提供票日付リスト.
    ''' </summary>
    Private mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 As Boolean
    ''' <summary>
    ''' Indexed by day of month from 1 to 31, so element 0 is unused. Createサービス種類別スケジュール reads it
    ''' with the day of the service start.
    ''' </summary>
    Private m要介護度リスト(31) As String
    ''' <summary>
    ''' ReDim'd to 32 entries in the constructor; all entries stay False unless a provider-sheet
    ''' list was given.
    ''' </summary>
    Private m提供票日付リスト() As Boolean
    Private mIsサービス種別固定フラグ As Boolean = False
    Private m元のサービス種別 As en.小規模多機能サービス種別
    ''' <summary>
    ''' Set only for the length of 初期表示処理, so that change events raised while the form is filled do
    ''' not start an update.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean
    ''' <summary>
    ''' Empty until クライアントForm_事業所選択後のデフォルト値を設定 first runs; after that it holds the key of the
    ''' office last applied.
    ''' </summary>
    Private m選択済み_FK_事業所 As String

    Sub New(ByVal i介護保険_スケジュール情報 As c介護保険_79看護小規模多機能_短期利用, ByVal i請求_利用者情報 As c請求_利用者情報, ByVal i提供票_日付リスト() As Boolean)

        ' The first two characters of the service type code limit which offices the office list
        ' offers.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(i介護保険_スケジュール情報.dbサービス種類, 1, 2)

        クライアントForm = New f吹き出し_79_看護小規模多機能_短期利用()
        ' The previous client form is saved before it is replaced, so that it can be restored
        ' later.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        AddHandler_Sub()

        Dim mList As List(Of cItemData) = CreateControlList()
        ' Wraps the raw record in a monthly schedule object; mData then holds both the record and
        ' this wrapper.
        Dim myスケジュールデータ As New c月間スケジュール79_看護小規模多機能_短期利用(True, i介護保険_スケジュール情報.db更新キー, i請求_利用者情報.公費リスト, i介護保険_スケジュール情報)
        mData = New c吹き出し_データ_共通(mList, i請求_利用者情報, myスケジュールデータ, Nothing)
        mData.介護保険情報_スケジュールデータ = i介護保険_スケジュール情報
        mData.請求_月単位情報 = i請求_利用者情報._p予定または実績_月単位情報DBデータ
        mData._週間スケジュール_リスト = i請求_利用者情報.DB週間プラン_リスト
        mData._月間スケジュール_リスト = i請求_利用者情報._p予定または実績_月間DBデータ_リスト

        m元のサービス種別 = i介護保険_スケジュール情報._t小規模多機能系_サービス種別()
        mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 = (i提供票_日付リスト IsNot Nothing)
        ReDim m提供票日付リスト(31)
        If mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 Then
            Me.クライアントForm.dateカレンダー.Enabled = False
            ' For 初期加算 only two flags are copied: the first marked day, and the first later day
            ' that is unmarked, is day 31 or is followed by an unmarked day. Example: if days 3 to 7 are
            ' marked, only 3 and 7 are set.
            If i介護保険_スケジュール情報._t小規模多機能系_サービス種別() = FCLib.en.小規模多機能サービス種別.初期加算 Then
                Dim i日 As Integer = 1
                For i日 = 1 To 31
                    m提供票日付リスト(i日) = i提供票_日付リスト(i日)
                    If m提供票日付リスト(i日) Then
                        Exit For
                    End If
                Next
                ' If the first loop found no marked day, i日 ends at 32, so this loop starts at 33
                ' and does nothing.
                For i日 = i日 + 1 To 31
                    ' OrElse tests i日 = 31 first, so for day 31 element 32 of the passed list is
                    ' never read.
                    If i日 = 31 OrElse (Not i提供票_日付リスト(i日)) OrElse (Not i提供票_日付リスト(i日 + 1)) Then
                        m提供票日付リスト(i日) = i提供票_日付リスト(i日)
                        Exit For
                    End If
                Next
            Else
                For i日 As Integer = 1 To 31
                    m提供票日付リスト(i日) = i提供票_日付リスト(i日)
                Next
            End If
        End If
        ' The care levels are copied for all 31 days, whichever way the popup was opened.
        For i日 As Integer = 1 To 31
            m要介護度リスト(i日) = 請求_利用者情報.保険証情報.要介護リスト(i日)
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
    Public Overrides ReadOnly Property 画面_lbl時間間隔() As Label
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
    Public Overrides ReadOnly Property 画面_lblMsg() As Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl単位数() As Label
        Get
            Return クライアントForm.lbl単位数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl事業所名称() As Label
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
    Public Overrides ReadOnly Property 画面_ツールチップ() As ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_なし As RadioButton
        Get
            Return クライアントForm.radio減算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_職員欠員 As RadioButton
        Get
            Return クライアントForm.radio減算_職員欠員
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_定員超過 As RadioButton
        Get
            Return クライアントForm.radio減算_定員超過
        End Get
    End Property
    ''' <summary>
    ''' The form's buttons have generic names such as RadioButton15, so these getters are the only
    ''' place that says which button stands for which level.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし As RadioButton
        Get
            Return クライアントForm.RadioButton15
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ As RadioButton
        Get
            Return クライアントForm.RadioButton14
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ As RadioButton
        Get
            Return クライアントForm.RadioButton13
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.RadioButton12
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ As RadioButton
        Get
            Return クライアントForm.RadioButton17
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
        Get
            Return クライアントForm.Panel5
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
            Return クライアントForm.RadioButton16
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ As RadioButton
        Get
            Return クライアントForm.rb処遇改善加算Ⅴ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅰ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅱ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算() As System.Windows.Forms.Panel
        Get
            Return クライアントForm.pnl特定処遇改善加算
        End Get
    End Property

    ''' <summary>
    ''' This popup is monthly only, so it supplies no weekday.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Writes the start and end into the record held by mData, so the record is changed in place.
    ''' The care level comes from the start day: a start on the 15th reads m要介護度リスト(15). A fresh
    ''' wrapper then replaces mData.スケジュールデータ and is returned.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本

        Dim myスケジュールデータ As c介護保険_79看護小規模多機能_短期利用 = mData.介護保険情報_スケジュールデータ
        myスケジュールデータ.dbサービス開始日時 = サービス開始日時
        myスケジュールデータ.dbサービス終了日時 = サービス終了日時

        Dim M要介護度 As String = m要介護度リスト(fc.d日付関係.日付D_Int(サービス開始日時))
        myスケジュールデータ._pM要介護度 = m要介護度リスト(fc.d日付関係.日付D_Int(サービス開始日時))
        mData.スケジュールデータ = New c月間スケジュール79_看護小規模多機能_短期利用(True, myスケジュールデータ.db更新キー, mData.請求_利用者情報.公費リスト, myスケジュールデータ)
        Return mData.スケジュールデータ

    End Function

    ''' <summary>
    ''' The order of steps matters: the generic and short-term controls are set up first, and 初期表示処理
    ''' runs last because it reads and writes those controls.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        Dim myForm As f吹き出し_79_看護小規模多機能_短期利用 = クライアントForm
        Me.InitContorols()
        Me.InitControls_小規模系短期利用(クライアントForm)
        If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
            Me.InitControls_週間()
        Else
            myForm.dateカレンダー.Visible = True
        End If
        myForm = Nothing
        Me.初期表示処理()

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
    ''' Returns False if the 処遇改善 value is unset or the 特定処遇改善 requirement fails. In the licensed
    ''' editions it then warns when day 1 is selected without a previous-month entry date, or when
    ''' the last day is selected without a next-month exit date. Answering Yes saves anyway;
    ''' answering No stops the save.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        If is介護職員処遇改善加算_算定値_未設定() Then Return False
        If is介護職員等特定処遇改善加算_算定要件NG() Then
            Return False
        End If
        Dim 小規模 As c介護保険_79看護小規模多機能_短期利用 = DirectCast(mData.介護保険情報_スケジュールデータ, c介護保険_79看護小規模多機能_短期利用)


        If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then

            If クライアントForm.dateカレンダー._My選択日リスト(1) Then
                If mAdo.isNullDate(小規模.db短期利用_前月以前の入所日) Then
                    If MsgBox("前月から連続した短期利用の場合は、「（前月）入所日」を入力してください。" & vbCr & "このまま保存しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Return False
                    End If
                End If
            End If

            ' The day number of the month's last day indexes the selected-day list, in the same
            ' way that day 1 does above.
            Dim i月末 As Integer = fc.d日付関係.日付D_Int(請求_利用者情報.請求年月_月末)
            If クライアントForm.dateカレンダー._My選択日リスト(i月末) Then
                If mAdo.isNullDate(小規模.db短期利用_翌月以降の退所日) Then
                    If MsgBox("翌月まで連続する短期利用の場合は、「（翌月）退所予定日」を入力してください。" & vbCr & "このまま保存しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Return False
                    End If
                End If
            End If

        End If

        Return True

    End Function
    ''' <summary>
    ''' The base OK handling runs first; after it, the saved schedule is carried into the other
    ''' monthly and weekly schedules.
    ''' </summary>
    Public Overrides Sub btnOK_Click_Extra()
        MyBase.btnOK_Click_Extra()
        s_do吹き出しClose後のスケジュール情報を反映()
    End Sub

    Private Sub s_do吹き出しClose後のスケジュール情報を反映()
        ' A new 32-entry array is passed on each call, so no state from an earlier close is
        ' carried over.
        Dim 当月の前月と翌月の予定作成日(31) As String
        Me.mData.介護保険情報_スケジュールデータ.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(Me.mData.スケジュールデータ, Me.mData._週間スケジュール_リスト, Me.mData._月間スケジュール_リスト,
                                                                                                  m要介護度リスト, Me.mData.請求_月単位情報, 当月の前月と翌月の予定作成日)
    End Sub

    ''' <summary>
    ''' Asserts that the office data is present and resets errItems to an empty list. As written,
    ''' IsOK is never changed, so the function returns True.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        Dim IsOK As Boolean = True
        Dim 対象変数名 As String = ""
        With DirectCast(Me.mData.スケジュールデータ, c月間スケジュール79_看護小規模多機能_短期利用)
            Dim myJ As cCashJigyosyo = iキャッシュ_データ
        End With
        Return IsOK
    End Function

    ''' <summary>
    ''' Sets the guard flag and applies office defaults when the record already names an office. It
    ''' then runs the common display setup with the provider-sheet days and loads both cross-month
    ''' dates. It clears the guard and turns events back on before calling InvokeScreen2Data, which
    ''' would otherwise return at once.
    ''' </summary>
    Public Sub 初期表示処理()
        Dim myForm As f吹き出し_79_看護小規模多機能_短期利用 = クライアントForm
        mIsScreen2Dataの処理中 = True
        Dim myスケジュール情報 As c介護保険_79看護小規模多機能_短期利用 = CType(mData.介護保険情報_スケジュールデータ, c介護保険_79看護小規模多機能_短期利用)
        Dim myスケジュールDatas As c月間スケジュール79_看護小規模多機能_短期利用 = DirectCast(Me.mData.スケジュールデータ, c月間スケジュール79_看護小規模多機能_短期利用)

        ' An empty office key means no office has been chosen yet, so the defaults are skipped.
        If "" <> myスケジュールDatas.FK_事業所 Then
            Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(myスケジュールDatas.FK_事業所)
            Me.クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
        End If

        初期表示_共通(m提供票日付リスト)


        With クライアントForm
            ' The date is shown even when it is null. The checkbox is only ticked for a non-null
            ' date and is never unticked here.
            .date前月以前の入所日._My日付 = myスケジュール情報.db短期利用_前月以前の入所日
            If mAdo.isNullDate(myスケジュール情報.db短期利用_前月以前の入所日) Then

            Else
                .chk前月以前の入所日.Checked = True
            End If

            .date翌月以降の退所日._My日付 = myスケジュール情報.db短期利用_翌月以降の退所日
            If mAdo.isNullDate(myスケジュール情報.db短期利用_翌月以降の退所日) Then

            Else
                .chk翌月以降の退所日.Checked = True
            End If
        End With

        ' This must be cleared before the InvokeScreen2Data call below, or that call returns
        ' without doing anything.
        mIsScreen2Dataの処理中 = False
        Me._EnableControlEvent()
        Me.s_setコントロール有効_無効()
        Me.InvokeScreen2Data()

        myForm = Nothing
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean
        ' While either flag is set, the method returns True and does no work.
        If Me.IsScreen2Dataの処理中 OrElse mIsScreen2Dataの処理中 Then Return True
        ' Control events stay off for the whole update, so that the writes to controls below
        ' cannot re-enter; they are turned back on just before the return.
        Me._DisableControlEvent()
        Call MyBase.InvokeScreen2Data()


        Dim myスケジュール情報 As c介護保険_79看護小規模多機能_短期利用 = DirectCast(mData.介護保険情報_スケジュールデータ, c介護保険_79看護小規模多機能_短期利用)
        Dim myForm As f吹き出し_79_看護小規模多機能_短期利用 = Me.クライアントForm
        ' OK is disabled before validation; on an error, s_setエラーステータス keeps it disabled.
        myForm.btnOK.Enabled = False


        myスケジュール情報.dbM減算区分 = cVal.FromRadioButton_なし_定超_人欠(Me.画面_減算指定_なし, Me.画面_減算指定_定員超過, Me.画面_減算指定_職員欠員)
        myスケジュール情報.dbサービス提供体制加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_処遇改善や提供体制加算用(Me.画面_サービス提供強化加算_なし, Me.画面_サービス提供強化加算_Ⅰイ, Me.画面_サービス提供強化加算_Ⅰロ, Me.画面_サービス提供強化加算_Ⅱ, Me.画面_サービス提供強化加算_Ⅲ)
        ' Unlike the other radio groups, the 処遇改善 conversion also takes the first day of the
        ' billing month.
        myスケジュール情報.db処遇改善加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_処遇改善加算(Me.画面_介護職員処遇改善加算_なし, Me.画面_介護職員処遇改善加算_Ⅰ, Me.画面_介護職員処遇改善加算_Ⅱ, Me.画面_介護職員処遇改善加算_Ⅲ, Me.画面_介護職員処遇改善加算_Ⅳ, Me.画面_介護職員処遇改善加算_Ⅴ, Me.請求_利用者情報.請求年月_月初)
        myスケジュール情報.db特定処遇改善加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(Me.画面_介護職員等特定処遇改善加算_なし, Me.画面_介護職員等特定処遇改善加算_Ⅰ, Me.画面_介護職員等特定処遇改善加算_Ⅱ)


        ' The dates are copied from the form first, then cleared below when their checkbox is
        ' unticked.
        myスケジュール情報.db短期利用_前月以前の入所日 = クライアントForm.date前月以前の入所日._My日付
        myスケジュール情報.db短期利用_翌月以降の退所日 = クライアントForm.date翌月以降の退所日._My日付

        ' The base flag is saved and restored around the clearing, so that setting the date
        ' controls to Nothing does not start another update, while the caller's flag state is
        ' kept.
        Dim before_gamen2data処理中 As Boolean = IsScreen2Dataの処理中


        Me.IsScreen2Dataの処理中 = True
        If myForm.chk前月以前の入所日.Checked Then

        Else
            myスケジュール情報.db短期利用_前月以前の入所日 = Nothing
            クライアントForm.date前月以前の入所日._My日付 = Nothing
        End If

        If myForm.chk翌月以降の退所日.Checked Then

        Else
            myスケジュール情報.db短期利用_翌月以降の退所日 = Nothing
            クライアントForm.date翌月以降の退所日._My日付 = Nothing
        End If


        Me.IsScreen2Dataの処理中 = before_gamen2data処理中

        Dim errMsg As String = ""


        ' Validation runs only when no message is already shown, for example one set by the base
        ' update.
        If "" = クライアントForm.lblMsg.Text Then
            If mAdo.isNullDate(myスケジュール情報.dbサービス開始日時) Then

            Else
                Dim req期間 As Integer = 14
                ' DateDiff counts day boundaries, so a start on the 1st and an end on the 15th
                ' gives 14 and is rejected, while the 1st to the 14th gives 13 and passes.
                If req期間 <= DateDiff(DateInterval.Day, myスケジュール情報.dbサービス開始日時, myスケジュール情報.dbサービス終了日時) Then
                    errMsg = "期間が「" & req期間 & "日間」を超えています。"
                End If


                If mAdo.isNullDate(myスケジュール情報.db短期利用_前月以前の入所日) Then

                Else

                    ' Only the first error found is reported; later checks are skipped once errMsg
                    ' is set.
                    If "" = errMsg Then
                        ' Compares year-month integers: an entry date in the billing month itself
                        ' fails, and any earlier month passes.
                        If fc.d日付関係.西暦YM_Int(myスケジュール情報.db短期利用_前月以前の入所日) < fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初) Then

                        Else
                            errMsg = "前月以前の入所日の年月が前月(" & fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(請求_利用者情報.請求年月_月初, -1)) & ")以前ではありません。"
                        End If
                    End If

                End If

                If mAdo.isNullDate(myスケジュール情報.db短期利用_翌月以降の退所日) Then

                Else
                    If "" = errMsg Then
                        ' The exit date must fall in a month strictly after the billing month; an
                        ' exit in the billing month fails.
                        If fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初) < fc.d日付関係.西暦YM_Int(myスケジュール情報.db短期利用_翌月以降の退所日) Then

                        Else
                            errMsg = "翌月以降の退所日の年月が翌月(" & fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(請求_利用者情報.請求年月_月初, 1)) & ")以降ではありません。"
                        End If
                    End If

                End If
            End If
        End If

        If errMsg <> "" Then
            With クライアントForm
                Me.s_setエラーステータス(errMsg)
            End With
        Else
            クライアントForm_スケジュール再作成と単位数計算()
        End If

        myForm = Nothing

        Me._EnableControlEvent()
        Return True
    End Function

    ''' <summary>
    ''' Shows the message, clears the units and the service title, repaints the title, and disables
    ''' OK, so that no stale result can be confirmed.
    ''' </summary>
    Private Sub s_setエラーステータス(ByVal iMsg As String)
        Dim myForm As f吹き出し_79_看護小規模多機能_短期利用 = クライアントForm
        With myForm
            .lblMsg.Text = iMsg
            .lbl単位数.Text = ""
            Me.タイトル_サービスコードと名称 = ""
            .picタイトル.Refresh()
            .btnOK.Enabled = False
        End With
        myForm = Nothing
    End Sub
    ''' <summary>
    ''' Records the office key both in m選択済み_FK_事業所 and on the wrapper. The raw record's office key
    ''' is written only when the 複合型 edition is not licensed.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)

        With CType(Me.mData.スケジュールデータ, c月間スケジュール79_看護小規模多機能_短期利用)
            Dim 前選択済みFK_事業所との差異が確定した為_事業所周りをクリア As Boolean = "" = Me.m選択済み_FK_事業所

            Me.m選択済み_FK_事業所 = jjV2.PK_サービス事業者
            .FK_事業所 = jjV2.PK_サービス事業者
            Dim 基準年月 As Integer = fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初)

            Dim mySrc As c介護保険_79看護小規模多機能_短期利用 = ._s介護保険情報_79看護小規模多機能_短期利用

            If fc_.Is複合型サービス版_認証済み Then

            Else
                mySrc.dbFK_サービス事業所 = jjV2.PK_サービス事業者
            End If

            _DisableControlEvent()
            _EnableControlEvent()
        End With

    End Sub


    ''' <summary>
    ''' Unchecking the previously selected button also raises this event, so only the newly checked
    ''' button triggers the update and the office-list refresh.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim myRadioButton As System.Windows.Forms.RadioButton = sender
        If Not myRadioButton.Checked Then Return

        If Not Me.IsScreen2Dataの処理中 AndAlso Not mIsScreen2Dataの処理中 Then
            InvokeScreen2Data()
            m事業所リスト.RefreshJigyosyoList()
        End If

    End Sub

    Private Sub クライアントForm_Value_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The update respects both guard flags, but the enable and disable pass below runs every
        ' time.
        If Not Me.IsScreen2Dataの処理中 AndAlso Not mIsScreen2Dataの処理中 Then Me.InvokeScreen2Data()
        Me.s_setコントロール有効_無効()
    End Sub

    ''' <summary>
    ''' Routes the two checkboxes and the two date fields for the cross-month stay to
    ''' クライアントForm_Value_Changed.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.chk前月以前の入所日.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.date前月以前の入所日._MyTextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk翌月以降の退所日.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.date翌月以降の退所日._MyTextChanged, AddressOf クライアントForm_Value_Changed

    End Sub

    ''' <summary>
    ''' The base handler runs first so that the selected days are current; this method checks only
    ''' the base flag.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As Date, ByVal dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If Not Me.IsScreen2Dataの処理中 Then
            Me.InvokeScreen2Data()
            Me.s_setコントロール有効_無効()
        End If

    End Sub

    ''' <summary>
    ''' The previous-month entry controls are usable only when day 1 is selected, and the next-month
    ''' exit controls only when the last day is selected. Each date panel is enabled only when its
    ''' checkbox is both enabled and ticked.
    ''' </summary>
    Private Sub s_setコントロール有効_無効()
        With クライアントForm
            If 画面_dateカレンダー._My選択日リスト(1) Then
                .chk前月以前の入所日.Enabled = True
                .panel前月以前の入所日.Enabled = True
            Else
                .chk前月以前の入所日.Enabled = False
                .panel前月以前の入所日.Enabled = False
            End If
            ' This line overrides the panel state set just above, so a selected day 1 with the box
            ' unticked still leaves the panel disabled.
            .panel前月以前の入所日.Enabled = (.chk前月以前の入所日.Enabled AndAlso .chk前月以前の入所日.Checked)

            Dim i月末 As Integer = fc.d日付関係.日付D_Int(請求_利用者情報.請求年月_月末)
            If 画面_dateカレンダー._My選択日リスト(i月末) Then
                .chk翌月以降の退所日.Enabled = True
            Else
                .chk翌月以降の退所日.Enabled = False
            End If
            .panel翌月以降の退所日.Enabled = (.chk翌月以降の退所日.Enabled AndAlso .chk翌月以降の退所日.Checked)

        End With
    End Sub

End Class
