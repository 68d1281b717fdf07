''' <summary>
''' Drives the balloon editor for one short-term-use small-scale multifunction schedule entry: the
''' constructor builds the form, wires its events, wraps the given insurance schedule record in
''' mData and captures per-day care levels plus an optional provision-sheet day list. The Overrides
''' properties hand the form's controls to the shared base class, which runs the common screen logic
''' through them. After start-up (クライアントForm_Myプログラム開始, then 初期表示処理), the change handlers here route
''' into InvokeScreen2Data, which copies control values back into the insurance record, checks the
''' 14-day limit and the cross-month admission and discharge dates, and either shows an error or
''' rebuilds the schedule and unit count. The base IsScreen2Dataの処理中 flag and the local
''' mIsScreen2Dataの処理中 flag suppress that recalculation while the code itself is setting controls.
''' On OK, IsDataOK may ask about missing cross-month dates, and the saved schedule is then pushed
''' to the other weekly and monthly schedules.
''' </summary>
Public Class c吹き出し_月間_68_小規模多機能_短期利用
    Inherits c吹き出し_画面_共通
    Public WithEvents クライアントForm As f吹き出し_79_看護小規模多機能_短期利用
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' True when a day list was passed to the constructor; the calendar is then disabled so the
    ''' days come only from that list.
    ''' </summary>
    Dim mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 As Boolean
    ''' <summary>
    ''' Care level per day of the month, indexed 1 to 31 (index 0 unused); Createサービス種類別スケジュール reads
    ''' the entry for the start day.
    ''' </summary>
    Dim m要介護度リスト(31) As String
    ''' <summary>
    ''' Days handed to 初期表示_共通; ReDim in the constructor gives it 32 False entries, so with no list
    ''' passed no day is marked.
    ''' </summary>
    Dim m提供票日付リスト() As Boolean
    Dim mIsサービス種別固定フラグ As Boolean = False
    Dim m元のサービス種別 As en.小規模多機能サービス種別

    ''' <summary>
    ''' Local guard, raised only while 初期表示処理 fills the controls, so the change events they raise do
    ''' not trigger recalculation.
    ''' </summary>
    Dim mIsScreen2Dataの処理中 As Boolean
    ''' <summary>
    ''' Office key last applied by クライアントForm_事業所選択後のデフォルト値を設定.
    ''' </summary>
    Dim m選択済み_FK_事業所 As String

    Sub New(ByVal i介護保険_スケジュール情報 As c介護保険_68小規模多機能_短期利用, ByVal i請求_利用者情報 As c請求_利用者情報, ByVal i提供票_日付リスト() As Boolean)
        ' The office list is filtered by the first two characters of the service type code.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(i介護保険_スケジュール情報.dbサービス種類, 1, 2)

        Me.クライアントForm = New f吹き出し_79_看護小規模多機能_短期利用
        クライアントForm.lblサービス種類タイトル.Text = c請求_基本.Getサービス種類名称(i介護保険_スケジュール情報._intサービス種類, FCLib.en.Getサービス種類名称_オプション.番号なし, False)

        ' The previously active form is kept in Run.SaveクライアントForm before this form becomes the
        ' active one.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = Me.クライアントForm
        AddHandler_Sub()

        Dim iList = MyBase.CreateControlList()

        Dim iスケジュールデータ As New c月間スケジュール68_小規模多機能_短期利用(True, i介護保険_スケジュール情報.db更新キー, i請求_利用者情報.公費リスト, i介護保険_スケジュール情報)
        mData = New c吹き出し_データ_共通(iList, i請求_利用者情報, iスケジュールデータ, Nothing)
        mData.介護保険情報_スケジュールデータ = i介護保険_スケジュール情報
        mData.請求_月単位情報 = i請求_利用者情報._p予定または実績_月単位情報DBデータ
        mData._週間スケジュール_リスト = i請求_利用者情報.DB週間プラン_リスト
        mData._月間スケジュール_リスト = i請求_利用者情報._p予定または実績_月間DBデータ_リスト

        m元のサービス種別 = i介護保険_スケジュール情報._t小規模多機能系_サービス種別()

        ' The caller passes Nothing for an ordinary balloon; a non-Nothing list means it was
        ' opened from the provision-sheet heading row.
        mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 = Not i提供票_日付リスト Is Nothing
        ReDim m提供票日付リスト(31)

        If mIs提供票形式設定画面の見出し行クリックによる吹き出し表示 Then
            クライアントForm.dateカレンダー.Enabled = Not mIs提供票形式設定画面の見出し行クリックによる吹き出し表示
            ' For the initial-addition service kind only the first and last day of the first run
            ' of marked days are copied. Example: days 5 to 9 marked; the first loop copies days 1
            ' to 5 and stops at 5, the second starts at 6 and stops at 9 because day 10 is
            ' unmarked, so only days 5 and 9 end up True.
            If i介護保険_スケジュール情報._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.初期加算 Then
                Dim i1 As Integer

                For i1 = 1 To 31
                    m提供票日付リスト(i1) = i提供票_日付リスト(i1)
                    If m提供票日付リスト(i1) Then
                        Exit For
                    End If
                Next

                ' If no day was marked the first loop ends with i1 = 32, this makes 33 and the
                ' second loop does not run; the same happens when the first marked day is 31.
                i1 += 1
                For i1 = i1 To 31
                    '/* 期間外の場合最終日を入れる
                    '/* 期間外の【判定】「最終日」か又は「翌日が期間外である時」の【捜査】「この日」を取得する
                    If 31 = i1 OrElse False = i提供票_日付リスト(i1) OrElse False = i提供票_日付リスト(i1 + 1) Then
                        m提供票日付リスト(i1) = i提供票_日付リスト(i1)
                        Exit For
                    End If
                Next
            Else
                Dim i2 As Integer
                For i2 = 1 To 31
                    m提供票日付リスト(i2) = i提供票_日付リスト(i2)
                Next
            End If
        End If

        For i31 As Integer = 1 To 31
            Me.m要介護度リスト(i31) = Me.請求_利用者情報.保険証情報.要介護リスト(i31)

        Next


    End Sub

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
    Public Overrides ReadOnly Property 画面_減算指定_定員超過() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio減算_定員超過
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし() As RadioButton
        Get
            Return クライアントForm.RadioButton15
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ() As RadioButton
        Get
            Return クライアントForm.RadioButton14
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ() As RadioButton
        Get
            Return クライアントForm.RadioButton13
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ() As RadioButton
        Get
            Return クライアントForm.RadioButton12
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ() As RadioButton
        Get
            Return クライアントForm.RadioButton17
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_事業所提供地域() As Panel
        Get
            Return クライアントForm.Panel5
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
            Return クライアントForm.RadioButton16
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As RadioButton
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

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算() As Panel
        Get
            Return クライアントForm.pnl特定処遇改善加算
        End Get
    End Property
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本
        Dim i介護保険情報_スケジュールデータ As c介護保険_68小規模多機能_短期利用 = mData.介護保険情報_スケジュールデータ
        Dim s要介護度 As String
        With i介護保険情報_スケジュールデータ
            .dbサービス開始日時 = サービス開始日時
            .dbサービス終了日時 = サービス終了日時
            ' The start date's day-of-month index picks the care level, so the whole entry takes
            ' the level of its first day.
            s要介護度 = m要介護度リスト(FCLib.fc.d日付関係.日付D_Int(サービス開始日時))
            ._pM要介護度 = m要介護度リスト(FCLib.fc.d日付関係.日付D_Int(サービス開始日時))
            '/* デフォルト生成をできるだけ統合したい
            mData.スケジュールデータ = New c月間スケジュール68_小規模多機能_短期利用(True, .db更新キー, mData.請求_利用者情報.公費リスト, i介護保険情報_スケジュールデータ)
        End With
        Return mData.スケジュールデータ
    End Function




    Public Overrides Sub クライアントForm_Myプログラム開始()
        With Me.クライアントForm
            Me.InitContorols()
            Me.InitControls_小規模系短期利用(Me.クライアントForm)
            ' Weekly mode gets the weekly control setup; monthly mode just shows the calendar.
            If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
                InitControls_週間()
            Else
                .dateカレンダー.Visible = True
            End If

        End With

        初期表示処理()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        ' The two base-class checks run first; either failing blocks saving without a prompt.
        If is介護職員処遇改善加算_算定値_未設定() = True Then
            Return False
        End If
        If is介護職員等特定処遇改善加算_算定要件NG() = True Then
            Return False
        End If


        Dim i小規模多機能 = CType(Me.mData.介護保険情報_スケジュールデータ, c介護保険_68小規模多機能_短期利用)

        ' The cross-month prompts appear only when one of these two editions is authenticated.
        If fc_.Is複合型サービス版_認証済み OrElse FCLib.fc.Is小規模多機能版_認証済み Then
            ' Day 1 selected means the stay may continue from the previous month; a No answer
            ' cancels the save, Yes saves without the date.
            If Me.クライアントForm.dateカレンダー._My選択日リスト(1) Then
                If FCLib.mAdo.isNullDate(i小規模多機能.db短期利用_前月以前の入所日) Then
                    If MsgBox("前月から連続した短期利用の場合は、「（前月）入所日」を入力してください。" & vbCr & "このまま保存しますか？", MsgBoxStyle.YesNo) = vbNo Then
                        Return False
                    End If
                End If
            End If

            ' Same check for the last day of the billing month against the next-month discharge
            ' date.
            If Me.クライアントForm.dateカレンダー._My選択日リスト(FCLib.fc.d日付関係.日付D_Int(請求_利用者情報.請求年月_月末)) Then
                If FCLib.mAdo.isNullDate(i小規模多機能.db短期利用_翌月以降の退所日) Then
                    If MsgBox("翌月まで連続する短期利用の場合は、「（翌月）退所予定日」を入力してください。" & vbCr & "このまま保存しますか？", MsgBoxStyle.YesNo) = vbNo Then
                        Return False
                    End If
                End If
            End If
        End If

        Return True
    End Function
    Public Overrides Sub btnOK_Click_Extra()
        MyBase.btnOK_Click_Extra()
        ' Runs after the base OK handling so the propagated schedule is the one just saved.
        Me.s_do吹き出しClose後のスケジュール情報を反映()

    End Sub
    Private Sub s_do吹き出しClose後のスケジュール情報を反映()
        ' A 32-entry array of Nothing strings fills the insured-number argument, which this screen
        ' does not supply.
        Dim i被保険者番号開始_dummy(31) As String
        mData.介護保険情報_スケジュールデータ.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(mData.スケジュールデータ, mData._週間スケジュール_リスト, mData._月間スケジュール_リスト, m要介護度リスト, mData.請求_月単位情報, i被保険者番号開始_dummy)
    End Sub
    ''' <summary>
    ''' Only the non-Nothing assertion is done here; errItems is replaced by an empty list and True
    ''' is returned.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        FCLib.fc._Assert(Not iキャッシュ_データ Is Nothing, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        Dim isOK As Boolean = True
        Dim sErrMsg As String = ""


        Dim i小規模多機能スケジュールデータ As c月間スケジュール68_小規模多機能_短期利用 = mData.スケジュールデータ

        With iキャッシュ_データ

        End With

        Return isOK

    End Function
    Public Sub 初期表示処理()
        With Me.クライアントForm
            ' Controls set below raise change events; this flag makes the handlers skip
            ' recalculation until everything is filled.
            mIsScreen2Dataの処理中 = True
            Me.クライアントForm.pnl生活機能向上連携加算.Visible = True

            Dim i68小規模多機能_短期利用 As c介護保険_68小規模多機能_短期利用 = mData.介護保険情報_スケジュールデータ
            Dim i68小規模デイ単体 As c月間スケジュール68_小規模多機能_短期利用 = mData.スケジュールデータ
            ' Office defaults are applied only when the schedule already refers to an office.
            If "" <> i68小規模デイ単体.FK_事業所 Then
                Dim iキャッシュ_事業所 = mCashManager.Get_サービス事業所情報_PK_Key(i68小規模デイ単体.FK_事業所)
                Me.クライアントForm_事業所選択後のデフォルト値を設定(iキャッシュ_事業所)
            End If
            Call cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radio生活機能向上連携加算_なし, .radio生活機能向上連携加算_Ⅰ, .radio生活機能向上連携加算_Ⅱ, i68小規模多機能_短期利用.db生活機能向上連携加算)


            Me.初期表示_共通(m提供票日付リスト)

            With .date前月以前の入所日
                ._My日付 = i68小規模多機能_短期利用.db短期利用_前月以前の入所日
            End With
            ' Each cross-month checkbox starts ticked only when its stored date is not null.
            If FCLib.mAdo.isNullDate(i68小規模多機能_短期利用.db短期利用_前月以前の入所日) Then
            Else
                .chk前月以前の入所日.Checked = True
            End If

            With .date翌月以降の退所日
                ._My日付 = i68小規模多機能_短期利用.db短期利用_翌月以降の退所日

            End With
            If FCLib.mAdo.isNullDate(i68小規模多機能_短期利用.db短期利用_翌月以降の退所日) Then
            Else
                .chk翌月以降の退所日.Checked = True
            End If

            ' The guard is cleared before events are re-enabled so the following InvokeScreen2Data
            ' call is not skipped.
            mIsScreen2Dataの処理中 = False
            Call Me._EnableControlEvent()
            Call Me.s_setコントロール有効_無効()
            Me.InvokeScreen2Data()
        End With

        m事業所リスト.RefreshJigyosyoList()

    End Sub
    Public Overrides Function InvokeScreen2Data() As Boolean
        ' Returns True without doing anything while either guard is set, which also stops re-entry
        ' from events raised below.
        If Me.IsScreen2Dataの処理中 Then
            Return True
        End If
        If mIsScreen2Dataの処理中 Then
            Return True
        End If


        ' Events stay off during the copy-back so writing to controls does not call this method
        ' again; they are turned on again at the end.
        Me._DisableControlEvent()
        MyBase.InvokeScreen2Data()

        With Me.クライアントForm

            Dim i小規模多機能 As c介護保険_68小規模多機能_短期利用 = mData.介護保険情報_スケジュールデータ

            ' OK stays disabled unless the recalculation at the end re-enables it; an error leaves
            ' it off.
            .btnOK.Enabled = False
            Dim sエラーメッセージ As String
            Dim i最大期間日数 As Integer

            i小規模多機能.dbM減算区分 = cVal.FromRadioButton_なし_定超_人欠(Me.画面_減算指定_なし, Me.画面_減算指定_定員超過, Me.画面_減算指定_職員欠員)
            i小規模多機能.dbサービス提供体制加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_処遇改善や提供体制加算用(Me.画面_サービス提供強化加算_なし, Me.画面_サービス提供強化加算_Ⅰイ, Me.画面_サービス提供強化加算_Ⅰロ, Me.画面_サービス提供強化加算_Ⅱ, Me.画面_サービス提供強化加算_Ⅲ)
            i小規模多機能.db処遇改善加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_処遇改善加算(Me.画面_介護職員処遇改善加算_なし, Me.画面_介護職員処遇改善加算_Ⅰ, Me.画面_介護職員処遇改善加算_Ⅱ, Me.画面_介護職員処遇改善加算_Ⅲ, Me.画面_介護職員処遇改善加算_Ⅳ, Me.画面_介護職員処遇改善加算_Ⅴ, 請求_利用者情報.請求年月_月初)
            i小規模多機能.db特定処遇改善加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(Me.画面_介護職員等特定処遇改善加算_なし, Me.画面_介護職員等特定処遇改善加算_Ⅰ, Me.画面_介護職員等特定処遇改善加算_Ⅱ)
            i小規模多機能.db生活機能向上連携加算 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(.radio生活機能向上連携加算_なし, .radio生活機能向上連携加算_Ⅰ, .radio生活機能向上連携加算_Ⅱ)
            i小規模多機能.db短期利用_前月以前の入所日 = Me.クライアントForm.date前月以前の入所日._My日付
            i小規模多機能.db短期利用_翌月以降の退所日 = Me.クライアントForm.date翌月以降の退所日._My日付

            ' The base guard is raised while unticked dates are cleared, because clearing the date
            ' control raises _MyTextChanged; the previous value is restored afterwards.
            Dim isデータ取得中 As Boolean = Me.IsScreen2Dataの処理中
            Me.IsScreen2Dataの処理中 = True

            If .chk前月以前の入所日.Checked = False Then
                i小規模多機能.db短期利用_前月以前の入所日 = Nothing
                Me.クライアントForm.date前月以前の入所日._My日付 = Nothing
            End If
            If .chk翌月以降の退所日.Checked = False Then
                i小規模多機能.db短期利用_翌月以降の退所日 = Nothing
                Me.クライアントForm.date翌月以降の退所日._My日付 = Nothing
            Else
            End If


            Me.IsScreen2Dataの処理中 = isデータ取得中

            Dim sエラーメッセージ_追加 As String
            sエラーメッセージ_追加 = ""
            ' Extra checks run only when the base class has left no message and a start date
            ' exists; only the first error found is kept.
            If "" = Me.クライアントForm.lblMsg.Text Then
                If FCLib.mAdo.isNullDate(i小規模多機能.dbサービス開始日時) = False Then
                    i最大期間日数 = 14
                    ' DateDiff counts whole days, so an entry from the 1st to the 15th (14) is
                    ' rejected and the 1st to the 14th (13) passes: at most 14 calendar days.
                    If i最大期間日数 <= DateDiff(DateInterval.Day, i小規模多機能.dbサービス開始日時, i小規模多機能.dbサービス終了日時) Then
                        sエラーメッセージ_追加 = "期間が「" & i最大期間日数 & "日間」を超えています。"
                    End If
                    If FCLib.mAdo.isNullDate(i小規模多機能.db短期利用_前月以前の入所日) Then
                    Else
                        If "" = sエラーメッセージ_追加 Then
                            ' The year-month of the previous-month admission date must be earlier
                            ' than the billing month; equal or later is an error.
                            If FCLib.fc.d日付関係.西暦YM_Int(i小規模多機能.db短期利用_前月以前の入所日) >= FCLib.fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初) Then
                                sエラーメッセージ_追加 = "前月以前の入所日の年月が前月(" & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.翌月または前月(請求_利用者情報.請求年月_月初, -1), False) & ")以前ではありません。"
                            End If
                        End If
                    End If


                    If FCLib.mAdo.isNullDate(i小規模多機能.db短期利用_翌月以降の退所日) Then
                    Else
                        If "" = sエラーメッセージ_追加 Then
                            ' The next-month discharge date must fall in a year-month after the
                            ' billing month; otherwise the Else branch sets the error.
                            If FCLib.fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初) < FCLib.fc.d日付関係.西暦YM_Int(i小規模多機能.db短期利用_翌月以降の退所日) Then
                            Else
                                sエラーメッセージ_追加 = "翌月以降の退所日の年月が翌月(" & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.翌月または前月(請求_利用者情報.請求年月_月初, 1), False) & ")以降ではありません。"
                            End If
                        End If
                    End If


                End If
            End If


            If sエラーメッセージ_追加 <> "" Then
                With Me.クライアントForm
                    s_setエラーステータス(sエラーメッセージ_追加)
                End With
            Else
                ' Without an error the schedule and unit count are rebuilt, which decides the
                ' final state of the screen.
                Me.クライアントForm_スケジュール再作成と単位数計算()
            End If
        End With
        Call Me._EnableControlEvent()
        Return True
    End Function
    ''' <summary>
    ''' Clears the unit count and title and disables OK so an entry with an error cannot be
    ''' confirmed.
    ''' </summary>
    Private Sub s_setエラーステータス(ByVal iMsg As String)
        With Me.クライアントForm
            .lblMsg.Text = iMsg
            .lbl単位数.Text = ""
            タイトル_サービスコードと名称 = ""
            .picタイトル.Refresh()
            .btnOK.Enabled = False
        End With

    End Sub


    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim i小規模デイ単体 As c月間スケジュール68_小規模多機能_短期利用 = mData.スケジュールデータ


        ' The first call, made from 初期表示処理, finds the stored key empty.
        Dim b初期表示 As Boolean = "" = m選択済み_FK_事業所
        m選択済み_FK_事業所 = jjV2.PK_サービス事業者

        i小規模デイ単体.FK_事業所 = jjV2.PK_サービス事業者

        Dim i請求年月_期間 As Integer = FCLib.fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初)
        Dim i小規模多機能 As c介護保険_00基本 = i小規模デイ単体._s介護保険情報_小規模多機能_短期利用
        ' The insurance record's office key is set only when the 複合型 edition is not authenticated;
        ' the schedule's key is set in both cases.
        If fc_.Is複合型サービス版_認証済み Then

        Else
            i小規模多機能.dbFK_サービス事業所 = jjV2.PK_サービス事業者
        End If

        Me._DisableControlEvent()
        Me._EnableControlEvent()
    End Sub

    Private Sub クライアントForm_RadioButton_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim iオブジェクト As System.Windows.Forms.RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        ' Changing a radio group fires once for the button being unchecked and once for the one
        ' being checked; only the checked one does anything.
        If iオブジェクト.Checked = False Then
            '/* checked = False な場合は、本来のコントロールをクリックしていないので、処理不要

        Else
            If Me.IsScreen2Dataの処理中 OrElse Me.mIsScreen2Dataの処理中 Then
                Exit Sub

            End If
            InvokeScreen2Data()
            m事業所リスト.RefreshJigyosyoList()

        End If

    End Sub
    Private Sub クライアントForm_Value_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Unlike the radio handler, the enabled states are refreshed even while a guard is set.
        If Me.IsScreen2Dataの処理中 OrElse Me.mIsScreen2Dataの処理中 Then
        Else
            InvokeScreen2Data()

        End If
        Call s_setコントロール有効_無効()
    End Sub
    ''' <summary>
    ''' Each of these raises Value_Changed; a radio change in the 生活機能向上連携加算 group fires for both
    ''' buttons, so InvokeScreen2Data can run twice per click.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.chk前月以前の入所日.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.date前月以前の入所日._MyTextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk翌月以降の退所日.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.date翌月以降の退所日._MyTextChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.radio生活機能向上連携加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio生活機能向上連携加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio生活機能向上連携加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed

    End Sub

    Public Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As Date, ByVal dayList() As Boolean)
        ' The base class updates the calendar selection first, so the checks below see the new day
        ' list.
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If Me.IsScreen2Dataの処理中 Then
        Else
            Call InvokeScreen2Data()
            Call s_setコントロール有効_無効()
        End If
    End Sub

    Private Sub s_setコントロール有効_無効()

        With Me.クライアントForm
            ' The previous-month admission controls apply only when day 1 is selected.
            Dim i前月以前の入所日 As Boolean = Me.画面_dateカレンダー._My選択日リスト(1)
            If i前月以前の入所日 Then
                .chk前月以前の入所日.Enabled = True
                .panel前月以前の入所日.Enabled = True
            Else
                .chk前月以前の入所日.Enabled = False
                .panel前月以前の入所日.Enabled = False
            End If
            ' The date panel additionally needs its checkbox ticked, so an unticked box keeps the
            ' date greyed out.
            Me.クライアントForm.panel前月以前の入所日.Enabled = .chk前月以前の入所日.Enabled AndAlso .chk前月以前の入所日.Checked
            ' The last day of the billing month is used as the index, e.g. 30 for a 30-day month,
            ' not a fixed 31.
            Dim i末日 As Integer = FCLib.fc.d日付関係.日付D_Int(Me.請求_利用者情報.請求年月_月末)
            Dim i翌月以降の退所日 As Boolean = Me.画面_dateカレンダー._My選択日リスト(i末日)

            If i翌月以降の退所日 Then
                .chk翌月以降の退所日.Enabled = True
            Else
                .chk翌月以降の退所日.Enabled = False
            End If
            ' The checkbox itself follows the last-day selection; the date panel also needs the
            ' box ticked.
            Me.クライアントForm.panel翌月以降の退所日.Enabled = .chk翌月以降の退所日.Enabled AndAlso .chk翌月以降の退所日.Checked

        End With

    End Sub
End Class
