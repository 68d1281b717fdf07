' Runs the popup that edits one short-term-use schedule entry in a monthly plan. The constructor
' opens the form, makes it the current Run form, attaches change handlers and wraps the
' care-insurance record in mData. クライアントForm_Myプログラム開始 then sets up the controls and calls 初期表示処理,
' which fills them from the record and runs InvokeScreen2Data once. After that, each control
' change runs InvokeScreen2Data again: it copies the screen into the record, checks the period and
' the previous/next-month dates, and either shows an error or rebuilds the schedule and units.
' mIsScreen2Dataの処理中 and the inherited IsScreen2Dataの処理中 block these recomputes while code itself
' is writing to controls. IsDataOK decides whether the popup may close, and btnOK_Click_Extra
' pushes the saved schedule to the other weekly and monthly schedules.
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports FCLib.en
Imports FirstCareV5.c介護保険_69予防小規模多機能_短期利用

Public Class c吹き出し_月間_69_予防小規模多機能_短期利用
Inherits c吹き出し_画面_共通

''' <summary>
''' Created in the constructor. Every 画面_ property below returns a control of this form, so clearing
''' it through クライアントForm_Nothing leaves those properties unusable.
''' </summary>
Public WithEvents クライアントForm As f吹き出し_79_看護小規模多機能_短期利用
Public mData As c吹き出し_データ_共通
''' <summary>
''' True only when the caller passed a provision-sheet day list. In that mode the calendar is
''' disabled and the day selection comes from m提供票日付リスト.
''' </summary>
Private mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 As Boolean
''' <summary>
''' Indexed by day of month 1..31, and index 0 is never filled. Createサービス種類別スケジュール reads the entry
''' for the day the service starts.
''' </summary>
Private m要介護度リスト(31) As String
''' <summary>
''' Always 32 entries, indexed by day of month. Any day not copied from the caller stays False, so
''' outside provision-sheet mode every day is False.
''' </summary>
Private m提供票日付リスト() As Boolean
Private mIsサービス種別固定フラグ As Boolean = False
Private m元のサービス種別 As en.小規模多機能サービス種別

''' <summary>
''' Also held True for the whole of 初期表示処理, so handlers fired by the initial fill do not recompute.
''' </summary>
Private mIsScreen2Dataの処理中 As Boolean '画面上でコントロールの値を変更して別コントロールにデータをセットする操作中の時にＴｒｕｅ
''' <summary>
''' Empty until the first office selection, then holds that office's key.
''' </summary>
Private m選択済み_FK_事業所 As String

Public Sub New(ByVal i介護保険_スケジュール情報 As FirstCareV5.c介護保険_69予防小規模多機能_短期利用, _
               ByVal i請求_利用者情報 As c請求_利用者情報, _
               i提供票_日付リスト() As Boolean)

    '共通サービス種別
    m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(i介護保険_スケジュール情報.dbサービス種類, 1, 2)


    Me.クライアントForm = New f吹き出し_79_看護小規模多機能_短期利用
    Me.クライアントForm.lblサービス種類タイトル.Text = c請求_基本.Getサービス種類名称(i介護保険_スケジュール情報._intサービス種類, en.Getサービス種類名称_オプション.番号なし, False)

    ' Stores the form that was current before this one so it can be restored, then makes this
    ' popup's form the current one.
    Run.SaveクライアントForm = Run.クライアントForm
    Run.クライアントForm = Me.クライアントForm

    'イベント追加
    AddHandler_Sub()

    ' The schedule object and mData.介護保険情報_スケジュールデータ are both given the same record, so later
    ' edits through kaigosc in this class act on the record the caller passed in.
    Me.mData = New c吹き出し_データ_共通(MyBase.CreateControlList, i請求_利用者情報, _
                New c月間スケジュール69_予防小規模多機能_短期利用(True, _
                        i介護保険_スケジュール情報.db更新キー, i請求_利用者情報.公費リスト, i介護保険_スケジュール情報), _
                Nothing)
    mData.介護保険情報_スケジュールデータ = i介護保険_スケジュール情報
    mData.請求_月単位情報 = i請求_利用者情報._p予定または実績_月単位情報DBデータ

    Me.mData._週間スケジュール_リスト = i請求_利用者情報.DB週間プラン_リスト
    Me.mData._月間スケジュール_リスト = i請求_利用者情報._p予定または実績_月間DBデータ_リスト

    m元のサービス種別 = i介護保険_スケジュール情報._t小規模多機能系_サービス種別()

    ' The mode depends only on whether a day list was passed, not on what it contains.
    mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 = Not (i提供票_日付リスト Is Nothing)
    Me.m提供票日付リスト = New Boolean(31) {}

    If mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 Then
        Me.クライアントForm.dateカレンダー.Enabled = False

        ' For 初期加算, only the first and last days of the first run of selected days are copied.
        ' Example: days 3–6 and 10 selected. The first loop copies days 1–3 and stops at 3. The
        ' second loop skips 4 and 5 because their next days are selected, copies 6 because day 7
        ' is not, and stops, so only days 3 and 6 are True. For a single day 3, day 4 is copied as
        ' False. If no day is selected, day_i becomes 33 and the second loop does not run.
        If i介護保険_スケジュール情報._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.初期加算 Then
            '一旦全てFalse
            Dim day_i As Integer = 1
            For day_i = 1 To 31
                m提供票日付リスト(day_i) = i提供票_日付リスト(day_i)
                If m提供票日付リスト(day_i) Then
                    Exit For
                End If
            Next

            day_i += 1
            For day_i = day_i To 31
                ' The 31 test comes first so that OrElse short-circuits and day_i + 1 is read at
                ' most at index 31. The input array must therefore have at least 32 entries.
                If 31 = day_i OrElse (i提供票_日付リスト(day_i) = False) OrElse (i提供票_日付リスト(day_i + 1) = False) Then
                    m提供票日付リスト(day_i) = i提供票_日付リスト(day_i)
                    Exit For
                End If
            Next
        Else
            ' For every other service kind, days 1..31 are copied unchanged.
            For i As Integer = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next
        End If

    End If

    ' The source list must have entries up to index 31.
    For i As Integer = 1 To 31
        m要介護度リスト(i) = Me.請求_利用者情報.保険証情報.要介護リスト(i)
    Next
End Sub


#Region " オーバーライド:IDataStructure用(基本的に枠と一体の部品操作用) "
Public Overrides ReadOnly Property 画面_base背景() As System.Windows.Forms.PictureBox '背景
    Get
        Return Me.クライアントForm.base背景
    End Get
End Property
Public Overrides ReadOnly Property 画面_picタイトル() As System.Windows.Forms.PictureBox
    Get
        Return Me.クライアントForm.picタイトル
    End Get
End Property
Public Overrides ReadOnly Property 画面_lblサービス種類タイトル() As System.Windows.Forms.Label 'サービス種類タイトル
    Get
        Return Me.クライアントForm.lblサービス種類タイトル
    End Get
End Property
Public Overrides ReadOnly Property 画面_dateカレンダー() As MyCalendar 'カレンダー
    Get
        Return Me.クライアントForm.dateカレンダー
    End Get
End Property
Public Overrides ReadOnly Property 画面_text開始時間() As MyTime '開始時間
    Get
        Return Me.クライアントForm.time開始時間
    End Get
End Property
Public Overrides ReadOnly Property 画面_text終了時間() As MyTime  '終了時間
    Get
        Return Me.クライアントForm.time終了時間
    End Get
End Property
Public Overrides ReadOnly Property 画面_lbl時間間隔() As System.Windows.Forms.Label  '時間間隔
    Get
        Return Me.クライアントForm.lblDuration
    End Get
End Property
Public Overrides ReadOnly Property 画面_lbl開始日() As My3Dパネル  '開始日
    Get
        Return Me.クライアントForm.lbl期間_開始日
    End Get
End Property
Public Overrides ReadOnly Property 画面_lbl終了日() As My3Dパネル  '終了日
    Get
        Return Me.クライアントForm.lbl期間_終了日
    End Get
End Property
Public Overrides ReadOnly Property 画面_lblMsg() As Label  'メッセージ
    Get
        Return Me.クライアントForm.lblMsg
    End Get
End Property
Public Overrides ReadOnly Property 画面_lbl単位数() As System.Windows.Forms.Label '単位数
    Get
        Return Me.クライアントForm.lbl単位数
    End Get
End Property
Public Overrides ReadOnly Property 画面_lbl事業所名称() As System.Windows.Forms.Label '事業所名称
    Get
        Return Me.クライアントForm.lbl事業所名称
    End Get
End Property
Public Overrides ReadOnly Property 画面_OK_ボタン() As Button 'OKボタン
    Get
        Return Me.クライアントForm.btnOK
    End Get
End Property
Public Overrides ReadOnly Property 画面_Cancel_ボタン() As Button 'キャンセルボタン
    Get
        Return Me.クライアントForm.btnCancel
    End Get
End Property
Public Overrides ReadOnly Property 画面_削除_ボタン() As System.Windows.Forms.Button '削除ボタン
    Get
        Return Me.クライアントForm.btn削除
    End Get
End Property
Public Overrides ReadOnly Property 画面_ツールチップ() As System.Windows.Forms.ToolTip 'ツールチップ
    Get
        Return Me.クライアントForm.ToolTip1
    End Get
End Property

Public Overrides ReadOnly Property 画面_減算指定_なし() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.radio減算_なし
    End Get
End Property
Public Overrides ReadOnly Property 画面_減算指定_職員欠員() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.radio減算_職員欠員
    End Get
End Property
Public Overrides ReadOnly Property 画面_減算指定_定員超過() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.radio減算_定員超過
    End Get
End Property
''' <summary>
''' The service-provision-strengthening slots map to generically numbered controls: なし=15, Ⅰイ=14,
''' Ⅰロ=13, Ⅱ=12, Ⅲ=17. Keep this mapping in step with the form designer.
''' </summary>
Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.RadioButton15
    End Get
End Property
Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.RadioButton14
    End Get
End Property
Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.RadioButton13
    End Get
End Property
Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.RadioButton12
    End Get
End Property
Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.RadioButton17
    End Get
End Property
Public Overrides ReadOnly Property 画面_事業所提供地域() As System.Windows.Forms.Panel
    Get
        Return Me.クライアントForm.Panel5
    End Get
End Property


''' <summary>
''' The treatment-improvement slots map to numbered controls as well: なし=11, Ⅰ=10, Ⅱ=9, Ⅲ=8, Ⅳ=16. Ⅴ
''' uses a named control.
''' </summary>
Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.RadioButton11
    End Get
End Property
Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.RadioButton10
    End Get
End Property
Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.RadioButton9
    End Get
End Property
Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.RadioButton8
    End Get
End Property
Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.RadioButton16
    End Get
End Property
Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.rb処遇改善加算Ⅴ
    End Get
End Property
Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.radio特定処遇改善加算_なし
    End Get
End Property
Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.radio特定処遇改善加算_Ⅰ
    End Get
End Property
Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
    Get
        Return Me.クライアントForm.radio特定処遇改善加算_Ⅱ
    End Get
End Property
Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算() As System.Windows.Forms.Panel
    Get
        Return Me.クライアントForm.pnl特定処遇改善加算
    End Get
End Property

''' <summary>
''' This popup supplies no weekday string.
''' </summary>
Public Overrides ReadOnly Property 週間データ用_曜日() As String
    Get
        Return Nothing
    End Get
End Property


#End Region

    ''' <summary>
    ''' Writes the start and end into the shared record and takes the care level for the day of
    ''' month the service starts; a start on the 15th uses m要介護度リスト(15). It then replaces
    ''' mData.スケジュールデータ with a new schedule built from that record and returns it.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim kaigosc As c介護保険_69予防小規模多機能_短期利用 = DirectCast(Me.mData.介護保険情報_スケジュールデータ, c介護保険_69予防小規模多機能_短期利用)

        With kaigosc
            .dbサービス開始日時 = サービス開始日時
            .dbサービス終了日時 = サービス終了日時
            Dim 要介護度 As String = m要介護度リスト(日付D_Int(サービス開始日時))
            ._pM要介護度 = m要介護度リスト(日付D_Int(サービス開始日時))

            Me.mData.スケジュールデータ = New c月間スケジュール69_予防小規模多機能_短期利用(True, _
                                                                        .db更新キー, Me.mData.請求_利用者情報.公費リスト, kaigosc)
        End With
        Return Me.mData.スケジュールデータ

    End Function

    ''' <summary>
    ''' The order matters: general control setup, then short-term setup, then either weekly setup or
    ''' showing the calendar, and last the initial fill.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With Me.クライアントForm
            Me.InitContorols()
            Me.InitControls_小規模系短期利用(Me.クライアントForm)
            If Me.データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                Me.InitControls_週間()
            Else
                .dateカレンダー.Visible = True
            End If
        End With
        Me.初期表示処理()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return Me.クライアントForm
    End Function


    ''' <summary>
    ''' Returning False keeps the popup open. The two improvement-allowance checks block closing
    ''' outright. The date checks only warn, and the user can answer Yes to save anyway.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        If Me.is介護職員処遇改善加算_算定値_未設定() Then
            '画面を閉じない
            Return False
        End If

        If Me.is介護職員等特定処遇改善加算_算定要件NG Then
            '画面を閉じない
            Return False
        End If

        '小ー複合
        Dim kaigosc As c介護保険_69予防小規模多機能_短期利用 = DirectCast(Me.mData.介護保険情報_スケジュールデータ, c介護保険_69予防小規模多機能_短期利用)
        If Is複合型サービス版_認証済み OrElse Is小規模多機能版_認証済み Then
            '一月のみの場合を全部チェック 
            If Me.クライアントForm.dateカレンダー._My選択日リスト(1) Then
                If mAdo.isNullDate(kaigosc.db短期利用_前月以前の入所日) Then
                    If MsgBox("前月から連続した短期利用の場合は、「（前月）入所日」を入力してください。" & vbCr & _
                              "このまま保存しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        '画面を閉じない
                        Return False
                    End If
                End If
            End If

            ' Day number of the billing month's last day, for example 30 for a 30-day month. It is
            ' used as the index into the calendar's selected-day list.
            Dim D_末 As Integer = 日付D_Int(Me.請求_利用者情報.請求年月_月末)
            If Me.クライアントForm.dateカレンダー._My選択日リスト(D_末) Then
                If mAdo.isNullDate(kaigosc.db短期利用_翌月以降の退所日) Then
                    If MsgBox("翌月まで連続する短期利用の場合は、「（翌月）退所予定日」を入力してください。" & vbCr & _
                              "このまま保存しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        '画面を閉じない
                        Return False
                    End If
                End If
            End If
        End If
        Return True
    End Function

    'OKボタン＆キャンセルボタンの処理
    Public Overrides Sub btnOK_Click_Extra()
        ' Base OK handling runs first; the saved schedule is then pushed to the other schedules.
        MyBase.btnOK_Click_Extra()
        Call s_do吹き出しClose後のスケジュール情報を反映()
    End Sub

    Private Sub s_do吹き出しClose後のスケジュール情報を反映()
        ' A fresh 32-element array, with every entry Nothing, is passed and then discarded after
        ' the call.
        Dim ar転送不可フラグ(31) As String

        ' Sends the edited schedule, the weekly and monthly lists, the per-day care levels and the
        ' month-level data to the record's own propagation routine.
        Call Me.mData.介護保険情報_スケジュールデータ.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映( _
                  Me.mData.スケジュールデータ, _
                  Me.mData._週間スケジュール_リスト, _
                  Me.mData._月間スケジュール_リスト, _
                  Me.m要介護度リスト, _
                  Me.mData.請求_月単位情報, _
                  ar転送不可フラグ)

    End Sub
    ''' <summary>
    ''' Fails the assertion when the cache is Nothing. Otherwise it always returns True with an
    ''' empty errItems, so no office-property message is ever shown.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, _
                                                              ByRef errItems As List(Of String)) As Boolean
        _Assert(Not iキャッシュ_データ Is Nothing, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        Dim r_err As Boolean = True


        Dim スケジュールデータ As c月間スケジュール69_予防小規模多機能_短期利用 = DirectCast(Me.mData.スケジュールデータ, c月間スケジュール69_予防小規模多機能_短期利用)
        Dim 事業所情報 As cCashJigyosyo = iキャッシュ_データ

        Dim iErrMsg As String = ""
        Return r_err 'True　時、メッセージは表示しない

    End Function


    ''' <summary>
    ''' Fills the controls from the record while mIsScreen2Dataの処理中 is True. It then clears the
    ''' flag, re-enables events, sets which controls are enabled, and calls InvokeScreen2Data once
    ''' so the units and messages match the loaded data.
    ''' </summary>
    Public Sub 初期表示処理()
        With Me.クライアントForm
            mIsScreen2Dataの処理中 = True

            Me.クライアントForm.pnl生活機能向上連携加算.Visible = True

            Dim kaigosc As c介護保険_69予防小規模多機能_短期利用 = DirectCast(Me.mData.介護保険情報_スケジュールデータ, c介護保険_69予防小規模多機能_短期利用)
            Dim kyotakusc As c月間スケジュール69_予防小規模多機能_短期利用 = DirectCast(Me.mData.スケジュールデータ, c月間スケジュール69_予防小規模多機能_短期利用)
            ' An empty key means no office is chosen yet, so office defaults are skipped.
            If "" <> kyotakusc.FK_事業所 Then
                Dim cash As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(kyotakusc.FK_事業所)
                Me.クライアントForm_事業所選択後のデフォルト値を設定(cash)
            End If

            cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radio生活機能向上連携加算_なし, .radio生活機能向上連携加算_Ⅰ, .radio生活機能向上連携加算_Ⅱ, kaigosc.db生活機能向上連携加算)

            Call Me.初期表示_共通(m提供票日付リスト)

            With Me.クライアントForm
                .date前月以前の入所日._My日付 = kaigosc.db短期利用_前月以前の入所日
                ' A null date leaves its checkbox unticked. InvokeScreen2Data relies on that tick
                ' to decide whether the date counts.
                If mAdo.isNullDate(kaigosc.db短期利用_前月以前の入所日) Then
                Else
                    .chk前月以前の入所日.Checked = True
                End If


                .date翌月以降の退所日._My日付 = kaigosc.db短期利用_翌月以降の退所日
                If mAdo.isNullDate(kaigosc.db短期利用_翌月以降の退所日) Then
                Else
                    .chk翌月以降の退所日.Checked = True
                End If
            End With

            mIsScreen2Dataの処理中 = False
            _EnableControlEvent()

            Call Me.s_setコントロール有効_無効()

            Me.InvokeScreen2Data()
        End With

        m事業所リスト.RefreshJigyosyoList()


    End Sub

    ''' <summary>
    ''' Returns at once, still True, when either processing flag is set, which stops re-entry from
    ''' handlers. Otherwise it suspends control events while copying the screen into the record and
    ''' validating. OK stays disabled unless the final recompute enables it.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean

        If IsScreen2Dataの処理中 OrElse mIsScreen2Dataの処理中 Then
            Return True
        End If

        Me._DisableControlEvent()

        MyBase.InvokeScreen2Data()
        With Me.クライアントForm
            .btnOK.Enabled = False 'とりあえず
            Dim kaigosc As c介護保険_69予防小規模多機能_短期利用 = DirectCast(Me.mData.介護保険情報_スケジュールデータ, c介護保険_69予防小規模多機能_短期利用)

            '共通
            'スケジュール内容 減算項目
            kaigosc.dbM減算区分 = cVal.FromRadioButton_なし_定超_人欠(Me.画面_減算指定_なし, Me.画面_減算指定_定員超過, Me.画面_減算指定_職員欠員)

            kaigosc.dbサービス提供体制加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_処遇改善や提供体制加算用(画面_サービス提供強化加算_なし, 画面_サービス提供強化加算_Ⅰイ, 画面_サービス提供強化加算_Ⅰロ, 画面_サービス提供強化加算_Ⅱ, 画面_サービス提供強化加算_Ⅲ)

            '処遇改善
            kaigosc.db処遇改善加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_処遇改善加算(Me.画面_介護職員処遇改善加算_なし, Me.画面_介護職員処遇改善加算_Ⅰ, _
                                                                                Me.画面_介護職員処遇改善加算_Ⅱ, Me.画面_介護職員処遇改善加算_Ⅲ, _
                                                                                Me.画面_介護職員処遇改善加算_Ⅳ, Me.画面_介護職員処遇改善加算_Ⅴ, Me.請求_利用者情報.請求年月_月初)
            '特定処遇改善
            kaigosc.db特定処遇改善加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(Me.画面_介護職員等特定処遇改善加算_なし, Me.画面_介護職員等特定処遇改善加算_Ⅰ, Me.画面_介護職員等特定処遇改善加算_Ⅱ)

            kaigosc.db生活機能向上連携加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(.radio生活機能向上連携加算_なし, .radio生活機能向上連携加算_Ⅰ, .radio生活機能向上連携加算_Ⅱ)

            kaigosc.db短期利用_前月以前の入所日 = Me.クライアントForm.date前月以前の入所日._My日付
            kaigosc.db短期利用_翌月以降の退所日 = Me.クライアントForm.date翌月以降の退所日._My日付
            ' Saves the inherited flag and sets it while date controls are cleared, so their
            ' change events do not call back in; the flag is then restored.
            Dim tempMode As Boolean = IsScreen2Dataの処理中
            IsScreen2Dataの処理中 = True 'コントロールイベントを無効にする
            ' A date whose checkbox is unticked is cleared both in the record and on screen, even
            ' if a value was typed.
            If .chk前月以前の入所日.Checked Then
            Else
                kaigosc.db短期利用_前月以前の入所日 = Nothing
                Me.クライアントForm.date前月以前の入所日._My日付 = Nothing
            End If
            If .chk翌月以降の退所日.Checked Then
            Else
                kaigosc.db短期利用_翌月以降の退所日 = Nothing
                Me.クライアントForm.date翌月以降の退所日._My日付 = Nothing
            End If
            IsScreen2Dataの処理中 = tempMode

            Dim iErrMsg As String = ""
            ' Validation runs only when no message is already shown and a start date exists. Only
            ' the first failing check sets iErrMsg, because each later check requires it to be
            ' empty.
            If "" = Me.クライアントForm.lblMsg.Text AndAlso Not mAdo.isNullDate(kaigosc.dbサービス開始日時) Then
                '数ヶ月に跨る場合もある
                Dim mLine_ShalD As Integer = 14
                ' DateDiff counts day boundaries. A stay from the 1st to the 15th gives 14 and is
                ' rejected; one from the 1st to the 14th gives 13 and passes.
                If mLine_ShalD <= DateDiff(DateInterval.Day, _
                                        kaigosc.dbサービス開始日時, _
                                        kaigosc.dbサービス終了日時) Then
                    iErrMsg = "期間が「" & mLine_ShalD & "日間」を超えています。"

                End If


                If mAdo.isNullDate(kaigosc.db短期利用_前月以前の入所日) Then
                Else
                    If "" = iErrMsg Then
                        ' The admission date must fall in a year-month earlier than the billing
                        ' month; the same month is an error.
                        If 西暦YM_Int(kaigosc.db短期利用_前月以前の入所日) < 西暦YM_Int(Me.請求_利用者情報.請求年月_月初) Then
                        Else
                            iErrMsg = "前月以前の入所日の年月が前月(" & _
                                和暦YM(翌月または前月(Me.請求_利用者情報.請求年月_月初, -1), False) & _
                                ")以前ではありません。"
                        End If
                    End If
                End If
                If mAdo.isNullDate(kaigosc.db短期利用_翌月以降の退所日) Then
                Else
                    If "" = iErrMsg Then
                        ' The discharge date must fall in a year-month later than the billing
                        ' month.
                        If 西暦YM_Int(Me.請求_利用者情報.請求年月_月初) < 西暦YM_Int(kaigosc.db短期利用_翌月以降の退所日) Then
                        Else
                            iErrMsg = "翌月以降の退所日の年月が翌月(" & _
                                和暦YM(翌月または前月(Me.請求_利用者情報.請求年月_月初, 1), False) & _
                                ")以降ではありません。"
                        End If
                    End If
                End If
            End If
            If iErrMsg <> "" Then
                Me.s_setエラーステータス(iErrMsg)
            Else
                ' Runs only when every check passed; this is what rebuilds the schedule and the
                ' units.
                Me.クライアントForm_スケジュール再作成と単位数計算()
            End If

        End With 'frm

        Me._EnableControlEvent()

        Return True
    End Function

    ''' <summary>
    ''' Clears the units and the title code and keeps OK disabled, so an invalid entry cannot be
    ''' saved.
    ''' </summary>
    Private Sub s_setエラーステータス(iMsg As String)
        With Me.クライアントForm
            .lblMsg.Text = iMsg
            .lbl単位数.Text = ""
            Me.タイトル_サービスコードと名称 = ""
            .picタイトル.Refresh()
            .btnOK.Enabled = False
        End With
    End Sub

    ''' <summary>
    ''' Records the chosen office key in both m選択済み_FK_事業所 and the schedule.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim kyotakusc As c月間スケジュール69_予防小規模多機能_短期利用 = DirectCast(Me.mData.スケジュールデータ, c月間スケジュール69_予防小規模多機能_短期利用)

        Dim 事業所選択後の場合初期表示をする As Boolean = ("" = m選択済み_FK_事業所)

        m選択済み_FK_事業所 = jjV2.PK_サービス事業者
        kyotakusc.FK_事業所 = jjV2.PK_サービス事業者

        Dim tmpYM As Integer = 西暦YM_Int(Me.請求_利用者情報.請求年月_月初)

        Dim kaigosc予防居宅 As c介護保険_00基本 = kyotakusc._s介護保険情報_小規模多機能_短期利用
        ' When the composite edition is authenticated, the record's office key is left as it was.
        If Is複合型サービス版_認証済み Then
        Else
            kaigosc予防居宅.dbFK_サービス事業所 = jjV2.PK_サービス事業者
        End If

        Me._DisableControlEvent()
        Me._EnableControlEvent()


    End Sub

    ''' <summary>
    ''' Ignores the event for the button being unchecked, so switching within a group recomputes
    ''' only once. After recomputing, it refreshes the office list.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim 呼び出したRadioボタン As RadioButton = CType(sender, RadioButton)
        If 呼び出したRadioボタン.Checked = False Then
            Exit Sub
        End If

        If IsScreen2Dataの処理中 = True OrElse mIsScreen2Dataの処理中 Then
        ElseIf IsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
            m事業所リスト.RefreshJigyosyoList()
        End If
    End Sub

    ''' <summary>
    ''' The enabled state is refreshed even while recomputing is suppressed, so ticking a checkbox
    ''' during the fill still updates its panel.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsScreen2Dataの処理中 = True OrElse mIsScreen2Dataの処理中 Then
        ElseIf IsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
        End If
        Me.s_setコントロール有効_無効()

    End Sub

    ''' <summary>
    ''' These handlers do not filter unchecked radios, so switching the 生活機能向上連携加算 option fires
    ''' Value_Changed for both the old and the new button.
    ''' </summary>
    Private Sub AddHandler_Sub()

        AddHandler Me.クライアントForm.chk前月以前の入所日.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler Me.クライアントForm.date前月以前の入所日._MyTextChanged, AddressOf クライアントForm_Value_Changed

        AddHandler Me.クライアントForm.chk翌月以降の退所日.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler Me.クライアントForm.date翌月以降の退所日._MyTextChanged, AddressOf クライアントForm_Value_Changed


        AddHandler Me.クライアントForm.radio生活機能向上連携加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler Me.クライアントForm.radio生活機能向上連携加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler Me.クライアントForm.radio生活機能向上連携加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed

    End Sub

    ''' <summary>
    ''' The base class updates the selected days first. Only the inherited flag is checked before
    ''' recomputing here.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As Date, dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)


        If IsScreen2Dataの処理中 = True Then
        Else
            Me.InvokeScreen2Data()
            Me.s_setコントロール有効_無効()
        End If

    End Sub

    ''' <summary>
    ''' The previous-month admission controls depend on day 1 being selected, and the next-month
    ''' discharge controls depend on the billing month's last day being selected, for example the
    ''' 31st in a 31-day month.
    ''' </summary>
    Private Sub s_setコントロール有効_無効()

        With Me.クライアントForm
            '実績月にない場合はDisable
            If Me.画面_dateカレンダー._My選択日リスト(1) = True Then
                .chk前月以前の入所日.Enabled = True
                .panel前月以前の入所日.Enabled = True
            Else
                .chk前月以前の入所日.Enabled = False
                .panel前月以前の入所日.Enabled = False
            End If
            ' Replaces the panel state set just above: the panel is usable only when its checkbox
            ' is both enabled and ticked.
            .panel前月以前の入所日.Enabled = (.chk前月以前の入所日.Enabled AndAlso .chk前月以前の入所日.Checked)

            Dim D_末 As Integer = 日付D_Int(Me.請求_利用者情報.請求年月_月末)
            If Me.画面_dateカレンダー._My選択日リスト(D_末) = True Then
                .chk翌月以降の退所日.Enabled = True
            Else
                .chk翌月以降の退所日.Enabled = False
            End If
            .panel翌月以降の退所日.Enabled = (.chk翌月以降の退所日.Enabled AndAlso .chk翌月以降の退所日.Checked)
        End With
    End Sub
End Class
