' Drives the medical home-nursing schedule popup: it fills the form's combos, checkboxes and
' radios from the schedule's medical data and the month-level record, keeps their enabled and
' checked states consistent as the user changes billing category, qualification, times or dates,
' and writes the screen back into the schedule through InvokeScreen2Data. Every billing control
' event funnels into クライアントForm_Value_Changed_医療, which applies enable rules, calls the
' derived-class hooks and ends in InvokeScreen2Data. The flags mIsScreen2Dataの処理中 and Is医療訪問看護処理中
' block re-entry while the code itself changes controls. The constructor runs first, then
' クライアントForm_Myプログラム開始 populates the combos before 初期表示処理 loads the saved values.
Imports FirstCareV5.FcExtensions
''' <summary>
''' Derived classes supply the concrete form instance and the extract hooks; everything else about
''' the medical screen lives here and is shared by them.
''' </summary>
Public MustInherit Class c吹き出し_月間_03_医療訪問看護
    Inherits c吹き出し_画面_共通

    ''' <summary>
    ''' The popup form whose controls are read and written by every method here; it is created in
    ''' the constructor through createFormInstance and cleared by クライアントForm_Nothing.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_03_医療訪問看護
    ''' <summary>
    ''' Holds the schedule being edited in スケジュールデータ, the billing user records and the month and
    ''' week schedule lists; InvokeScreen2Data replaces スケジュールデータ with the rebuilt schedule on each
    ''' pass.
    ''' </summary>
    Public mData As c吹き出し_データ_共通

    ''' <summary>
    ''' Chooses the item set that クライアントForm_Set資格者区分 builds: 全員 adds the specialist nurses after
    ''' 准看護師, 正看等と准看のみ stops at 准看護師, and 不要 keeps only the blank entry, 正看護師等 and one therapist
    ''' entry.
    ''' </summary>
    Public Enum en資格者コンボ区分
        全員
        正看等と准看のみ
        不要
    End Enum

    ''' <summary>
    ''' Chooses the item set that クライアントForm_Set同行者区分 builds: 不要 empties and disables the combo,
    ''' while 精神科 (with mIs精神科表示する on) makes the last entry 精神保健福祉士 instead of 看護補助者（二）.
    ''' </summary>
    Public Enum en同行者コンボ区分
        通常
        精神科
        不要
    End Enum

    ''' <summary>
    ''' Day-indexed flags copied from the caller, sized so that days 1 to 31 can be used directly as
    ''' indexes; index 0 is never written.
    ''' </summary>
    Private m提供票日付リスト As Boolean()

    ''' <summary>
    ''' Re-entry guard for InvokeScreen2Data; it is True from construction until the end of 初期表示処理,
    ''' so no screen-to-data write happens while saved values are still being loaded into the
    ''' controls.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean
    ''' <summary>
    ''' Set only while a time textbox change is being handled, so that InvokeScreen2Data re-runs the
    ''' night, early-morning and late-night auto-selection for time edits and not for other events.
    ''' </summary>
    Private mIs時間入力中 As Boolean
    Private mIs日付クリック中 As Boolean

    ''' <summary>
    ''' Month-level record shared by all visits of the user in the billing month; it is either the
    ''' plan or the actual record, depending on the active tab, and detail dialogs and
    ''' InvokeScreen2Data write into it directly.
    ''' </summary>
    Public m月単位情報 As c医療_請求_月単位情報   '↑ 保存処理あり（同一ファイル内だが）

    ''' <summary>
    ''' False during construction and switched on in クライアントForm_Myプログラム開始 before the combos are
    ''' built, so the specialist-nurse and psychiatric companion entries appear from the first fill.
    ''' </summary>
    Private mIs精神科表示する As Boolean
    ''' <summary>
    ''' The own office's function-strengthening category, loaded in 初期表示処理; it seeds the month
    ''' record for new schedules and is the baseline the alert compares radio choices against.
    ''' </summary>
    Private selected事業所情報_機能強化型_区分 As String
#Region "派生先に依存"
    ''' <summary>
    ''' The hooks are called at fixed points: createFormInstance in the constructor, extract初期表示処理
    ''' just before 初期表示_共通, extractInvokeScreen2Data at the end of InvokeScreen2Data while its
    ''' guard is still set, extractChanged療養費区分ComboBox after a billing-category change,
    ''' extractクライアントForm_Value_Changed_医療 for every control event, and
    ''' extractShowAlert事業所体制加算と異なる値設定 after the base alerts.
    ''' </summary>
    Protected MustOverride Function createFormInstance() As f吹き出し_03_医療訪問看護
    Protected MustOverride Sub extract初期表示処理(ByVal arg事業所情報 As cCashJigyosyo)
    Protected MustOverride Sub extractInvokeScreen2Data()
    Protected MustOverride Sub extractChanged療養費区分ComboBox()
    Protected MustOverride Sub extractクライアントForm_Value_Changed_医療(ByVal sender As Object, ByVal e As System.EventArgs)
    Protected MustOverride Sub extractShowAlert事業所体制加算と異なる値設定(ByVal sender As Object)
#End Region

    ''' <summary>
    ''' The own office record looked up in the constructor from the shared selected office key; the
    ''' alerts and the function-strengthening default read its settings.
    ''' </summary>
    Protected jisyaJigyosyo As cCashJigyosyo

    '初期表示処理中に走ってくるイベントは無視する
    Protected Is初期表示処理中 As Boolean

    ''' <summary>
    ''' Folds the two same-day three-or-more variants into their base category so that rule checks
    ''' treat them alike; for example, choosing 基本療養費(Ⅱ)・同一日に３人以上 stores 療養費Ⅱ３人以上, this getter
    ''' returns 療養費Ⅱ, and selected実際の療養費区分 still returns 療養費Ⅱ３人以上.
    ''' </summary>
    Protected Property selected療養費区分() As c医療_月間DB_データ.en療養費区分 '療養費区分（実際に算定される分）を返す
        Get
            If _selected療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅱ３人以上 Then
                Return c医療_月間DB_データ.en療養費区分.療養費Ⅱ
            ElseIf _selected療養費区分 = c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ３人以上 Then
                Return c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ
            Else
                Return _selected療養費区分
            End If
        End Get
        Set(value As c医療_月間DB_データ.en療養費区分)
            _selected療養費区分 = value
        End Set
    End Property
    ''' <summary>
    ''' Raw value exactly as chosen in the combo, including the three-or-more variants;
    ''' InvokeScreen2Data writes this raw value into the schedule, not the folded one.
    ''' </summary>
    Private _selected療養費区分 As c医療_月間DB_データ.en療養費区分 'コンボボックスで選択されるママの値

    ''' <summary>
    ''' Use this where the three-or-more variant itself matters, as in the handler that narrows the
    ''' qualification list for 療養費Ⅱ３人以上.
    ''' </summary>
    Protected ReadOnly Property selected実際の療養費区分() As c医療_月間DB_データ.en療養費区分
        Get
            Return _selected療養費区分
        End Get
    End Property

    ''' <summary>
    ''' True for basic categories Ⅰ to Ⅲ, after folding; the qualification and companion combos then
    ''' offer 理学療法士等, and for psychiatric or unset categories they offer 作業療法士 in that slot instead.
    ''' </summary>
    Private ReadOnly Property selecting療養費() As Boolean
        Get
            Return (selected療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅰ OrElse _
                selected療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅱ OrElse _
                selected療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅲ)
        End Get
    End Property

    ''' <summary>
    ''' Rebuilt from scratch on every f_GetBase医療ControlList call, so it only reflects the controls
    ''' present at that moment.
    ''' </summary>
    Private mControlList As ArrayList

    ''' <summary>
    ''' The caller's schedule, user info and day list are taken in, the form is created and wired,
    ''' and the month record and own office are resolved; no control values are loaded yet, which
    ''' happens later in クライアントForm_Myプログラム開始.
    ''' </summary>
    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール13_訪問看護, _
                   ByRef riyosyaInf As c請求_利用者情報, _
                   ByRef i提供票_日付リスト() As Boolean, _
                   ByVal i中山間地域事業所リスト As List(Of String), _
                   ByVal i中山間地域利用者リスト As List(Of String), _
                   ByVal i初回加算事業所リスト As List(Of String), _
                   ByVal iスケジュール内全事業所リスト As List(Of String), _
                   Optional ByVal i医療_請求_利用者情報 As c医療_請求_利用者情報 = Nothing, _
                   Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing, _
                   Optional ByVal i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing)
        ' Keeps InvokeScreen2Data inert from the start; 初期表示処理 clears this only after every
        ' control holds its saved value.
        mIsScreen2Dataの処理中 = True
        mIs精神科表示する = False
        Is初期表示処理中 = False
        ' With this on, control events are processed by クライアントForm_Value_Changed_医療 and
        ' Createサービス種類別スケジュール makes sure medical data exists; InvokeScreen2Data turns it off
        ' briefly while it sets controls itself.
        Is医療訪問看護処理中 = True
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)
        clsサービス種類.Set汎用契約情報作成時のサービス種類(iスケジュールデータ.サービス種類)
        clsサービス種類.Set汎用契約情報作成時の予定実績判定(iスケジュールデータ.New判定_予実)
        clsサービス種類._Set汎用契約情報作成時のSchedule(iスケジュールデータ)

        'スケジュール入力画面
        クライアントForm = createFormInstance() '吹き出し画面
        SaveクライアントForm = クライアントForm

        AddHandler_Sub()

        Dim List As List(Of cItemData)
        List = Me.CreateControlList

        ' The common data object takes the control list together with the user info and schedule,
        ' so it is built only after the form and its handlers exist.
        mData = New c吹き出し_データ_共通(List, riyosyaInf, iスケジュールデータ, i医療_請求_利用者情報)
        With CType(Me.mData.スケジュールデータ, c月間スケジュール13_訪問看護)
            ' A schedule without medical data gets an empty one here, so later code can read and
            ' write _医療_訪問看護スケジュール without checking it for Nothing.
            If ._医療_訪問看護スケジュール Is Nothing Then
                ._医療_訪問看護スケジュール = New c医療_月間DB_データ
                Me.m月単位情報 = New c医療_請求_月単位情報(Me.mData.請求_利用者情報.FK_利用者, fc.d日付関係.西暦YM_Int(Me.mData.請求_利用者情報.請求年月_月初))
            End If
        End With
        ' The plan tab edits the plan month record and every other tab the actual one; 初期表示処理
        ' repeats the same choice.
        m月単位情報 = If(Run.MajorNo = en.タブボタン_番号.予定管理, Me.mData.医療_請求_利用者情報.DB月単位情報_予定, Me.mData.医療_請求_利用者情報.DB月単位情報_実績)
        Me.クライアントForm.gb提供事業所.Visible = False
        With CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)
            ' The schedule's office key is set from the own-office list of the care-manager kind,
            ' and the shared selected key is then set to the same value so that the own office can
            ' be looked up from it.
            .FK_事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(c事業所種別.ケアマネ).ToString    '事業所選択の反転バグ対応 予定の自事業所保持

            m事業所リスト.UnSelectJigyosyoList()
            '共通変数に自選択事業所KEYをセットする 訪問看護は必ず他事業所に対してサービス提供をする為、自選択事業所が必須
            mFirstCare_共通情報.Selected事業所Key = .FK_事業所
            ' jisyaJigyosyo comes from the shared key just set, so it always matches the
            ' schedule's FK_事業所.
            jisyaJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mFirstCare_共通情報.Selected事業所Key)
        End With

        If Not i月間スケジュール_リスト Is Nothing Then
            mData._月間スケジュール_リスト = i月間スケジュール_リスト
        End If
        If Not i週間スケジュール_リスト Is Nothing Then
            mData._週間スケジュール_リスト = i週間スケジュール_リスト
        End If

        ' Allocates indexes 0 to 31 so that days can index directly; when no list is passed, every
        ' day stays False.
        ReDim m提供票日付リスト(31)
        If Not i提供票_日付リスト Is Nothing Then   ' ここの提供票リストは、基本的には「日付設定可能を保持したもの」。（提供表示対応での処理）
            ' When a day list is supplied the calendar is locked and only the copied flags are
            ' passed on to 初期表示_共通.
            Me.クライアントForm.dateカレンダー.Enabled = False
            For i As Integer = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next
        End If

    End Sub

#Region "画面パーツのインターフェースプロパティ等の実装"

    ''' <summary>
    ''' The base class reaches the screen parts through these overrides; the start and end date
    ''' panels return Nothing, and the start and end time inputs map to the medical time controls.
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
            Return クライアントForm.time医療_開始時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text終了時間() As MyTime
        Get
            Return クライアントForm.time医療_終了時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl時間間隔() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl医療_サービス時間数
        End Get
    End Property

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


    ''' <summary>
    ''' Reads the weekday text from the schedule cast to the visiting-nursing schedule type.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            Return CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._週間データ用_曜日
        End Get
    End Property

#End Region


    ''' <summary>
    ''' Builds a new schedule with the given start, end and office, copying every addition flag,
    ''' designated office and medical data object from the current schedule; the type-63 branch and
    ''' the type-13 branch differ only in which fields their constructors take.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, _
                                                         ByVal サービス終了日時 As Date, _
                                                         ByVal jjV2 As cCashJigyosyo) As c請求_基本
        '初めて作成する場合
        If TypeOf mData.スケジュールデータ Is c月間スケジュール63_予防訪問看護 Then
            ' Before the copy, missing medical data is created so that the new schedule receives a
            ' non-Nothing medical object.
            Dim s63 As c月間スケジュール63_予防訪問看護 = CType(mData.スケジュールデータ, c月間スケジュール63_予防訪問看護)
            If Is医療訪問看護処理中 = True Then
                If s63._医療_訪問看護スケジュール Is Nothing Then
                    s63._医療_訪問看護スケジュール = New c医療_月間DB_データ
                End If
            End If

            ' The time-band category is derived from the service name and the current schedule's
            ' start, not from the new start passed in.
            Dim time As en.訪問看護_時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(mData.スケジュールデータ.サービス名称, mData.スケジュールデータ.サービス開始_日時)

            Dim s63New As c月間スケジュール63_予防訪問看護 = Nothing

            ' Compared with the type-13 constructor, this one has no terminal-care,
            ' care-coordination or attendance-date arguments.
            s63New = New c月間スケジュール63_予防訪問看護( _
                   FCLib.fc.ToInt(s63.サービス種類), True, s63.更新キー, jjV2, mData.請求_利用者情報.公費リスト, _
                   サービス開始日時, サービス終了日時, time, s63._s資格者区分, s63._s有無_二人訪問, s63._s有無_二人訪問_30分未満, _
                   s63._s複数訪問, s63._s有無_時間延長, s63._s有無_緊急時訪問看護, s63._s特別管理加算区分, s63._s有無_緊急時夜朝加算, s63._s指定済み_緊急時訪問加算_FK_事業所, s63._s指定済み_特別管理加算_FK_事業所, _
                   s63._s指定済み_特別管理加算_区分, _
                   s63._s指定済み_退院時共同指導加算_FK_事業所_1回目, s63._s指定済み_退院時共同指導加算_サービス種類_1回目, s63._s摘要_指導加算_指導日_1回目, _
                   s63._s指定済み_退院時共同指導加算_FK_事業所_2回目, s63._s指定済み_退院時共同指導加算_サービス種類_2回目, s63._s摘要_指導加算_指導日_2回目, _
                   s63.対象_XX_サービス提供体制強化, s63.Is中山間地域_事業所加算, s63.Is中山間地域_利用者加算, _
                   s63._s有無_初回加算, _
                   s63._s有無_看護体制強化加算, _
                   s63._s有無_一日で２回超, s63._s有無_強制でリハビリ2超, _
                   加算_同一建物居住減算_20人以上Or50人以上, s63.FK_サテライト, s63._医療_訪問看護スケジュール)

            Return s63New
        Else
            ' Any schedule that is not type 63 is cast to type 13 here, so other schedule types
            ' are not expected.
            Dim s13 As c月間スケジュール13_訪問看護 = CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)
            If Is医療訪問看護処理中 = True Then
                If s13._医療_訪問看護スケジュール Is Nothing Then
                    s13._医療_訪問看護スケジュール = New c医療_月間DB_データ
                End If
            End If

            Dim time As en.訪問看護_時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(mData.スケジュールデータ.サービス名称, mData.スケジュールデータ.サービス開始_日時)

            Dim s13New As c月間スケジュール13_訪問看護 = Nothing

            ' The same-building reduction flag comes from a member of this object, while all other
            ' flags are copied from s13.
            s13New = New c月間スケジュール13_訪問看護( _
                   FCLib.fc.ToInt(s13.サービス種類), True, s13.更新キー, jjV2, mData.請求_利用者情報.公費リスト, _
                   サービス開始日時, サービス終了日時, time, s13._s資格者区分, s13._s有無_ターミナルケア, s13._s有無_ターミナルケア加算のみ算定, _
                   s13._s死亡日, s13._s有無_二人訪問, s13._s有無_二人訪問_30分未満, _
                   s13._s複数訪問, s13._s有無_時間延長, s13._s有無_緊急時訪問看護, _
                   s13._s特別管理加算区分, s13._s有無_緊急時夜朝加算, s13._s指定済み_緊急時訪問加算_FK_事業所, _
                   s13._s指定済み_特別管理加算_FK_事業所, s13._s指定済み_特別管理加算_区分, s13._s指定済み_退院時共同指導加算_FK_事業所_1回目, _
                   s13._s指定済み_退院時共同指導加算_サービス種類_1回目, s13._s摘要_指導加算_指導日_1回目, s13._s指定済み_退院時共同指導加算_FK_事業所_2回目, _
                   s13._s指定済み_退院時共同指導加算_サービス種類_2回目, s13._s摘要_指導加算_指導日_2回目, s13._s指定済み_ターミナルケア加算_FK_事業所, _
                   s13.対象_XX_サービス提供体制強化, s13.Is中山間地域_事業所加算, s13.Is中山間地域_利用者加算, _
                   s13._s有無_初回加算, _
                   s13._s有無_介護連携強化加算, s13._s有無_看護体制強化加算, _
                   s13._s有無_一日で２回超, s13._s有無_強制でリハビリ2超, _
                   加算_同一建物居住減算_20人以上Or50人以上, s13._s摘要_連携加算_出席日, s13.FK_サテライト, s13._医療_訪問看護スケジュール)

            Return s13New
        End If
    End Function

    ''' <summary>
    ''' Sets up the controls, fills every combo, and then loads saved values; combos must be filled
    ''' before 初期表示処理, because it selects items by text and index.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        Dim frm As f吹き出し_03_医療訪問看護 = Me.クライアントForm

        Me.InitContorols()

        ' Weekly editing uses its own initialization; monthly editing shows the calendar so days
        ' can be picked.
        If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            Me.InitControls_週間()
        Else
            'スケジュール入力画面 - 日付を入れる = True
            frm.dateカレンダー.Visible = True
        End If

        Dim s As c月間スケジュール13_訪問看護 = mData.スケジュールデータ
        ' An existing start date marks the schedule as already having a clicked date.
        If Not FCLib.mAdo.isNullDate(s.サービス開始_日時) Then
            Me.mIs日付クリック中 = True
        End If

        ' Must be set before the qualification and companion combos are filled, or the
        ' specialist-nurse and 精神保健福祉士 entries would be left out.
        mIs精神科表示する = True

        クライアントForm_Set療養費区分()

        If en.吹き出し_週間or月間.月間 = Me.データ_週間or月間 Then
            クライアントForm_Set資格者区分(en資格者コンボ区分.全員)
        ElseIf en.吹き出し_週間or月間.週間 = Me.データ_週間or月間 Then
            クライアントForm_Set資格者区分(en資格者コンボ区分.正看等と准看のみ)
        End If
        クライアントForm_Set同行者区分(en同行者コンボ区分.精神科)

        クライアントForm_Set複数名訪問加算_回数()

        クライアントForm_Set同一建物区分()

        frm = Nothing

        ' Wraps the load so that the office-mismatch alerts stay silent while saved values trigger
        ' change events.
        Is初期表示処理中 = True
        初期表示処理()
        Is初期表示処理中 = False

    End Sub

    ''' <summary>
    ''' Drops the form reference; any later call that reaches クライアントForm would fail.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function

    ''' <summary>
    ''' 単独で算定できないサービスなので、new作成時点ではエラーにはならないが、
    ''' 実績としてDBに保存するとき(update時)にエラーになることを防ぐため
    ''' 情報提供料：extractしない。
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        ' Runs the same-day care/medical billing check first, and the standalone-addition same-day
        ' check only if the first found no error; both report through isError.
        Dim isError = False
        c吹き出し_月間_13_訪問看護.check訪問看護_介護と医療_同日算定(mData._月間スケジュール_リスト, mData.スケジュールデータ, mData.スケジュールデータ.日付リスト, isError)
        If Not isError Then
            ' The second check takes the calendar's selected-day list, while the first takes the
            ' schedule's own date list.
            c医療_単独加算_同日算定チェック.showMessageAt吹き出し(mData._月間スケジュール_リスト, mData.スケジュールデータ, クライアントForm.dateカレンダー._My選択日リスト, isError)
        End If
        ' Returns True only when neither check set isError.
        Return (IIf(isError, False, True))   'エラー条件である時、isOk = false
    End Function

    ''' <summary>
    ''' Asserts that an office record was given, hands back a new empty error list and returns True.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        FCLib.fc._Assert(Not iキャッシュ_データ Is Nothing, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        Dim retOK = True

        Dim ErrMsg As String = ""
        With CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)
            Dim tjigyosyo = iキャッシュ_データ
        End With
        Return retOK
    End Function


    ''' <summary>
    ''' Every billing control is routed to クライアントForm_Value_Changed_医療, the time boxes to the time
    ''' handler, and the detail buttons to their dialogs; derived classes can override this to add
    ''' their own wiring.
    ''' </summary>
    Protected Overridable Sub AddHandler_Sub()
        Dim frm As f吹き出し_03_医療訪問看護 = Me.クライアントForm

        ' Both time boxes share one handler, which defers to the base class first and then
        ' refreshes the screen data.
        AddHandler Me.クライアントForm.time医療_開始時間.TextBox1.TextChanged, AddressOf クライアントForm_XX_時間_TextChanged
        AddHandler Me.クライアントForm.time医療_終了時間.TextBox1.TextChanged, AddressOf クライアントForm_XX_時間_TextChanged

        AddHandler frm.cmb医療_療養費区分.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.cmb医療_夜間早朝深夜加算.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.cmb医療_資格者区分.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_難病複数回訪問加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.cmb医療_延長時間加算.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_延長時間加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_緊急訪問看護加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_長時間訪問看護加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_乳幼児加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_複数名訪問看護加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.cmb医療_複数名訪問_同行者区分.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_退院時共同指導加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_退院時共同指導加算_月２回.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_特別管理指導加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_退院支援指導加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_在宅患者緊急時カンファレンス加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk24時間対応体制加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_特別管理加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_特別管理加算_重.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_特別管理加算_特例.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk医療_在宅患者連携指導加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        ' These radios are hooked on Click, not CheckedChanged, so setting Checked from code does
        ' not run the handler; 初期表示処理 therefore calls the handler itself for checked radios.
        AddHandler frm.radio医療_情報提供療養費.Click, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.radio医療_ターミナルケア療養費.Click, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.radio退院支援指導加算.Click, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.radio管理療養費_特例.Click, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.radio緊急訪問看護加算.Click, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.radio緊急訪問看護加算_精神科.Click, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk管理療養費はすべて２回以上で算定.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.btn医療_死亡の状況.Click, AddressOf クライアントForm_btn死亡の状況_ボタン_Click
        AddHandler frm.btn医療_情報提供.Click, AddressOf クライアントForm_btn情報提供_ボタン_Click
        ' Both emergency detail buttons open the same dialog, which edits the same month-record
        ' fields.
        AddHandler frm.btn詳細_緊急訪問加算.Click, AddressOf クライアントForm_btn詳細_緊急時訪問加算_Click
        AddHandler frm.btn詳細_緊急訪問加算_精神科.Click, AddressOf クライアントForm_btn詳細_緊急時訪問加算_Click
        AddHandler frm.chk精神科複数回訪問加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        ' These radios use CheckedChanged, so a single choice fires the handler for the radio
        ' being unchecked as well as for the one being checked.
        AddHandler frm.rb精神科重症患者支援管理連携加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.rb精神科重症患者支援管理連携加算_イ.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.rb精神科重症患者支援管理連携加算_ロ.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.rb機能強化型_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.rb機能強化型_1.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.rb機能強化型_2.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.rb機能強化型_3.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.cmb複数名訪問看護加算_回数.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.chk看護介護職員連携強化加算.CheckedChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.cmb難病等複数回訪問加算_同一建物.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.cmb精神科複数回訪問加算_同一建物.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed_医療
        AddHandler frm.cmb複数名訪問看護加算_同一建物.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed_医療

        frm = Nothing
    End Sub

#Region "初期表示処理"

    ''' <summary>
    ''' Copies the saved medical data and month record into the controls, replays the change handler
    ''' to apply category-specific enable rules, then unlocks and runs InvokeScreen2Data so that the
    ''' data matches the screen.
    ''' </summary>
    Private Sub 初期表示処理()

        ' Puts the emergency-visit checkbox right after the end time in tab order.
        Me.クライアントForm.chk医療_緊急訪問看護加算.TabIndex = Me.クライアントForm.time医療_終了時間.TabIndex + 1
        ' Nothing is loaded when medical processing is off.
        If Not Is医療訪問看護処理中 Then
            '' 単独算定可能なスケジュール作成でない場合、コレクションを作るのは意味がないため
            Exit Sub
        End If

        Dim s医療スケジュール As c月間スケジュール13_訪問看護 = mData.スケジュールデータ

        ' A standalone-billable schedule keeps only its date: start is cut to the day, and end and
        ' the medical start and end are all set to that same instant.
        If s医療スケジュール._医療_訪問看護スケジュール.is単独算定可能スケジュール Then
            ' 情報提供の場合の処理方法
            s医療スケジュール.サービス開始_日時 = FCLib.fc.d日付関係.西暦YMD_Date(s医療スケジュール.サービス開始_日時)
            s医療スケジュール.サービス終了_日時 = s医療スケジュール.サービス開始_日時
            s医療スケジュール._医療_訪問看護スケジュール.サービス開始日時 = s医療スケジュール.サービス開始_日時
            s医療スケジュール._医療_訪問看護スケジュール.サービス終了日時 = s医療スケジュール.サービス開始_日時    '算定対象外の為
        End If

        ' The plan tab grays out items that apply only to actuals, and picks the plan month
        ' record.
        If Run.MajorNo = en.タブボタン_番号.予定管理 Then

            m月単位情報 = mData.医療_請求_利用者情報.DB月単位情報_予定

            '実績のみ項目の色変更
            Dim frm As f吹き出し_03_医療訪問看護 = Me.クライアントForm
            frm.chk医療_緊急訪問看護加算.ForeColor = Color.Gray
            frm.radio医療_ターミナルケア療養費.ForeColor = Color.Gray
            frm.chk医療_在宅患者緊急時カンファレンス加算.ForeColor = Color.Gray
            frm.radio医療_情報提供療養費.ForeColor = Color.Gray
            frm.radio緊急訪問看護加算.ForeColor = Color.Gray
            frm.radio緊急訪問看護加算_精神科.ForeColor = Color.Gray
            frm = Nothing
        Else
            m月単位情報 = mData.医療_請求_利用者情報.DB月単位情報_実績
        End If

        ' Weekly schedules cannot carry the per-occurrence items, so their radios, detail buttons
        ' and discharge-related checkboxes are disabled here.
        If Me.データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            '週間スケジュール
            '項目の整備
            With Me.クライアントForm
                .radio医療_ターミナルケア療養費.Enabled = False
                .btn医療_死亡の状況.Enabled = False

                .radio医療_情報提供療養費.Enabled = False
                .btn医療_情報提供.Enabled = False
                .radio退院支援指導加算.Enabled = False
                .radio管理療養費_特例.Enabled = False
                .radio緊急訪問看護加算.Enabled = False
                .btn詳細_緊急訪問加算.Enabled = False
                .radio緊急訪問看護加算_精神科.Enabled = False
                .btn詳細_緊急訪問加算_精神科.Enabled = False

                .chk医療_退院時共同指導加算.ForeColor = Color.Gray
                .chk医療_退院時共同指導加算_月２回.ForeColor = Color.Gray
                .chk医療_特別管理指導加算.ForeColor = Color.Gray
                .chk医療_退院支援指導加算.ForeColor = Color.Gray
                .chk医療_退院時共同指導加算.Enabled = False
                .chk医療_退院時共同指導加算_月２回.Enabled = False
                .chk医療_特別管理指導加算.Enabled = False
                .chk医療_退院支援指導加算.Enabled = False
                .chk医療_緊急訪問看護加算.Enabled = False
                .chk医療_在宅患者緊急時カンファレンス加算.Enabled = False
                .chk看護介護職員連携強化加算.Enabled = False
                .chk医療_特別管理加算_特例.ForeColor = Color.Gray
                .chk医療_特別管理加算_特例.Enabled = False
            End With
        End If
        'ターミナルケア等関連の表示制御
        With Me.クライアントForm
            ' The special-case items are shown only when the billing month as an integer is 202004
            ' or later.
            Dim is令和2年4月以降 As Boolean = (FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初) >= 202004)
            .radio管理療養費_特例.Visible = is令和2年4月以降
            .chk医療_特別管理加算_特例.Visible = is令和2年4月以降
        End With

        With s医療スケジュール  '選択されたスケジュールは「クリックさえた日付」にはならない？
            クライアントForm.cmb医療_療養費区分.SelectedIndex = -1

            '基本療養費
            If Not ._医療_訪問看護スケジュール._療養費区分 = c医療_月間DB_データ.en療養費区分.未指定 AndAlso
                Not ._医療_訪問看護スケジュール.is単独算定可能スケジュール Then
                ' The saved category string is split on dots and its second piece is compared with
                ' each item's internal key, which holds the enum name; no match leaves the combo
                ' unselected.
                For Each item As FCLib.cComboData In Me.クライアントForm.cmb医療_療養費区分.Items
                    If item.内部キー = Split(._医療_訪問看護スケジュール.療養費区分, ".")(1) Then
                        Me.クライアントForm.cmb医療_療養費区分.SelectedItem = item
                    End If
                Next
            End If

            '資格者区分
            Me.クライアントForm.cmb医療_資格者区分.SelectedItem = Nothing
            ' Saved qualification letters map to combo text: 正, 理, 作, 准, が, 褥 and 肛;
            ' FindStringExact returns -1 when the text is not in the current list, which clears
            ' the selection.
            If "" <> ._医療_訪問看護スケジュール.資格者区分 Then
                If "正" = ._医療_訪問看護スケジュール.資格者区分 Then
                    Me.クライアントForm.cmb医療_資格者区分.SelectedIndex = Me.クライアントForm.cmb医療_資格者区分.FindStringExact("正看護師等")
                ElseIf "理" = ._医療_訪問看護スケジュール.資格者区分 Then
                    Me.クライアントForm.cmb医療_資格者区分.SelectedIndex = Me.クライアントForm.cmb医療_資格者区分.FindStringExact("理学療法士等")
                ElseIf "作" = ._医療_訪問看護スケジュール.資格者区分 Then
                    Me.クライアントForm.cmb医療_資格者区分.SelectedIndex = Me.クライアントForm.cmb医療_資格者区分.FindStringExact("作業療法士")
                ElseIf "准" = ._医療_訪問看護スケジュール.資格者区分 Then
                    Me.クライアントForm.cmb医療_資格者区分.SelectedIndex = Me.クライアントForm.cmb医療_資格者区分.FindStringExact("准看護師")
                ElseIf "が" = ._医療_訪問看護スケジュール.資格者区分 Then
                    Me.クライアントForm.cmb医療_資格者区分.SelectedIndex = Me.クライアントForm.cmb医療_資格者区分.FindStringExact("がん緩和ケア専門看護師")
                ElseIf "褥" = ._医療_訪問看護スケジュール.資格者区分 Then
                    Me.クライアントForm.cmb医療_資格者区分.SelectedIndex = Me.クライアントForm.cmb医療_資格者区分.FindStringExact("褥瘡ケア専門看護師")
                ElseIf "肛" = ._医療_訪問看護スケジュール.資格者区分 Then
                    Me.クライアントForm.cmb医療_資格者区分.SelectedIndex = Me.クライアントForm.cmb医療_資格者区分.FindStringExact("人工肛門ケア・人工膀胱ケア専門看護師")
                End If
            Else
                ' With no saved qualification, categories 療養費Ⅲ, 精神療養費Ⅱ and 精神療養費Ⅳ default to
                ' 正看護師等.
                If c医療_月間DB_データ.en療養費区分.療養費Ⅲ = ._医療_訪問看護スケジュール._療養費区分 OrElse _
                c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = ._医療_訪問看護スケジュール._療養費区分 OrElse _
                c医療_月間DB_データ.en療養費区分.精神療養費Ⅳ = ._医療_訪問看護スケジュール._療養費区分 Then
                    Me.クライアントForm.cmb医療_資格者区分.SelectedIndex = Me.クライアントForm.cmb医療_資格者区分.FindStringExact("正看護師等")
                End If
            End If

            '夜間早朝深夜加算
            Me.クライアントForm.cmb医療_夜間早朝深夜加算.SelectedItem = Nothing
            ' Night or early morning takes precedence over late night if both flags were saved.
            If (._医療_訪問看護スケジュール.夜間早朝加算) Then
                Me.クライアントForm.cmb医療_夜間早朝深夜加算.SelectedIndex = Me.クライアントForm.cmb医療_夜間早朝深夜加算.FindStringExact("夜間・早朝")
            ElseIf ._医療_訪問看護スケジュール.深夜加算 Then
                Me.クライアントForm.cmb医療_夜間早朝深夜加算.SelectedIndex = Me.クライアントForm.cmb医療_夜間早朝深夜加算.FindStringExact("深夜")
            End If

            '在宅患者緊急時カンファレンス加算
            Me.クライアントForm.chk医療_在宅患者緊急時カンファレンス加算.Checked = False
            If ._医療_訪問看護スケジュール.在宅患者緊急時カンファレンス加算 Then
                Me.クライアントForm.chk医療_在宅患者緊急時カンファレンス加算.Checked = True
            End If

            '医療_退院支援指導加算
            Me.クライアントForm.chk医療_退院支援指導加算.Checked = False
            If ._医療_訪問看護スケジュール.退院支援指導加算 Then
                Me.クライアントForm.chk医療_退院支援指導加算.Checked = True
            End If

            '看護介護職員連携強化加算
            Me.クライアントForm.chk看護介護職員連携強化加算.Checked = False
            If ._医療_訪問看護スケジュール.看護介護職員連携強化加算 Then
                Me.クライアントForm.chk看護介護職員連携強化加算.Checked = True
            End If

            '退院時共同指導加算
            Me.クライアントForm.chk医療_退院時共同指導加算.Checked = False
            Me.クライアントForm.chk医療_退院時共同指導加算_月２回.Checked = False
            Me.クライアントForm.chk医療_退院時共同指導加算_月２回.Enabled = False
            Me.クライアントForm.chk医療_特別管理指導加算.Checked = False
            Me.クライアントForm.chk医療_特別管理指導加算.Enabled = False
            ' Only stored values above 1 restore the checkbox: "2" means one conference and "3"
            ' also ticks the twice-a-month box; the special guidance box is enabled only when it
            ' was saved as on.
            If 1 < FCLib.fc.ToInt(._医療_訪問看護スケジュール.退院時共同指導加算) Then
                Select Case ._医療_訪問看護スケジュール.退院時共同指導加算
                    Case "2"
                        Me.クライアントForm.chk医療_退院時共同指導加算.Checked = True
                    Case "3"
                        Me.クライアントForm.chk医療_退院時共同指導加算.Checked = True
                        Me.クライアントForm.chk医療_退院時共同指導加算_月２回.Checked = True
                    Case Else
                        Me.クライアントForm.chk医療_退院時共同指導加算_月２回.Enabled = False
                End Select

                '退院時共同指導加算を選択されているなら、かならず「特別管理指導加算」は、選択可
                If ._医療_訪問看護スケジュール.特別管理指導加算 Then
                    Me.クライアントForm.chk医療_特別管理指導加算.Checked = True
                    Me.クライアントForm.chk医療_特別管理指導加算.Enabled = True
                End If
            End If

            '複数名訪問看護加算
            If "" <> ._医療_訪問看護スケジュール.複数名訪問看護加算 Then
                ' Companion letters map to combo text as 正, 理, 作, 准, 補, 二 and 精; an unknown
                ' non-empty letter unticks multi-person, selects the first item and disables the
                ' combo.
                If "正" = ._医療_訪問看護スケジュール.複数名訪問看護加算 Then
                    Me.クライアントForm.chk医療_複数名訪問看護加算.Checked = True
                    Me.クライアントForm.cmb医療_複数名訪問_同行者区分.SelectedIndex = Me.クライアントForm.cmb医療_複数名訪問_同行者区分.FindStringExact("正看護師等")
                ElseIf "理" = ._医療_訪問看護スケジュール.複数名訪問看護加算 Then
                    Me.クライアントForm.chk医療_複数名訪問看護加算.Checked = True
                    Me.クライアントForm.cmb医療_複数名訪問_同行者区分.SelectedIndex = Me.クライアントForm.cmb医療_複数名訪問_同行者区分.FindStringExact("理学療法士等")
                ElseIf "作" = ._医療_訪問看護スケジュール.複数名訪問看護加算 Then
                    Me.クライアントForm.chk医療_複数名訪問看護加算.Checked = True
                    Me.クライアントForm.cmb医療_複数名訪問_同行者区分.SelectedIndex = Me.クライアントForm.cmb医療_複数名訪問_同行者区分.FindStringExact("作業療法士")
                ElseIf "准" = ._医療_訪問看護スケジュール.複数名訪問看護加算 Then
                    Me.クライアントForm.chk医療_複数名訪問看護加算.Checked = True
                    Me.クライアントForm.cmb医療_複数名訪問_同行者区分.SelectedIndex = Me.クライアントForm.cmb医療_複数名訪問_同行者区分.FindStringExact("准看護師")
                ElseIf "補" = ._医療_訪問看護スケジュール.複数名訪問看護加算 Then
                    Me.クライアントForm.chk医療_複数名訪問看護加算.Checked = True
                    Me.クライアントForm.cmb医療_複数名訪問_同行者区分.SelectedIndex = Me.クライアントForm.cmb医療_複数名訪問_同行者区分.FindStringExact("看護補助者")
                ElseIf "二" = ._医療_訪問看護スケジュール.複数名訪問看護加算 Then
                    Me.クライアントForm.chk医療_複数名訪問看護加算.Checked = True
                    Me.クライアントForm.cmb医療_複数名訪問_同行者区分.SelectedIndex = Me.クライアントForm.cmb医療_複数名訪問_同行者区分.FindStringExact("看護補助者（二）")
                ElseIf "精" = ._医療_訪問看護スケジュール.複数名訪問看護加算 Then
                    Me.クライアントForm.chk医療_複数名訪問看護加算.Checked = True
                    Me.クライアントForm.cmb医療_複数名訪問_同行者区分.SelectedIndex = Me.クライアントForm.cmb医療_複数名訪問_同行者区分.FindStringExact("精神保健福祉士")
                Else
                    Me.クライアントForm.chk医療_複数名訪問看護加算.Checked = False
                    Me.クライアントForm.cmb医療_複数名訪問_同行者区分.SelectedIndex = 0
                    Me.クライアントForm.cmb医療_複数名訪問_同行者区分.Enabled = False
                End If

                ' 複数名訪問看護加算_回数
                Select Case ._医療_訪問看護スケジュール.複数名訪問看護加算_回数
                    ' Stored counts "1" to "3" map straight to indexes 1 to 3 of the count combo
                    ' built in クライアントForm_Set複数名訪問加算_回数.
                    Case "1"
                        Me.クライアントForm.cmb複数名訪問看護加算_回数.SelectedIndex = 1
                    Case "2"
                        Me.クライアントForm.cmb複数名訪問看護加算_回数.SelectedIndex = 2
                    Case "3"
                        Me.クライアントForm.cmb複数名訪問看護加算_回数.SelectedIndex = 3
                    Case Else
                        Me.クライアントForm.cmb複数名訪問看護加算_回数.SelectedIndex = -1
                End Select

                ' 複数名訪問_同一建物区分
                Me.クライアントForm.cmb複数名訪問看護加算_同一建物.SelectedIndex = -1
                If Me.クライアントForm.chk医療_複数名訪問看護加算.Checked = True Then
                    ' Saved building values of 2 or more select index value minus one, so 2
                    ' selects index 1 and 3 selects index 2; anything else selects index 0, the
                    ' one-person entry. The Visible check skips combos hidden for months before
                    ' 202004.
                    If Me.クライアントForm.cmb複数名訪問看護加算_同一建物.Visible Then '初期化タイミングによって未描画の場合有るので
                        Dim sameBuilding As Integer = FCLib.fc.ToInt(._医療_訪問看護スケジュール.複数名訪問_同一建物区分)
                        If 2 <= sameBuilding Then Me.クライアントForm.cmb複数名訪問看護加算_同一建物.SelectedIndex = sameBuilding - 1 Else Me.クライアントForm.cmb複数名訪問看護加算_同一建物.SelectedIndex = 0 ' 保持データーは全角数字、comboは半角数字
                    End If
                End If

            Else
                '複数名訪問できないため、同行者区分を含むオブジェクトは操作できないようにせざるえない。
                Me.クライアントForm.cmb複数名訪問看護加算_同一建物.SelectedIndex = -1
                Me.クライアントForm.cmb複数名訪問看護加算_同一建物.Enabled = False

            End If


            '長時間訪問看護加算
            Me.クライアントForm.chk医療_長時間訪問看護加算.Checked = False
            If ._医療_訪問看護スケジュール.長時間訪問看護加算 Then
                Me.クライアントForm.chk医療_長時間訪問看護加算.Checked = True
            End If

            '緊急訪問看護加算
            Me.クライアントForm.chk医療_緊急訪問看護加算.Checked = False
            If ._医療_訪問看護スケジュール.緊急訪問看護加算 Then
                Me.クライアントForm.chk医療_緊急訪問看護加算.Checked = True
            End If
            '延長時間加算
            If "" <> ._医療_訪問看護スケジュール.延長時間加算 Then
                Me.クライアントForm.cmb医療_延長時間加算.SelectedItem = ._医療_訪問看護スケジュール.延長時間加算 & "時間"
                Me.クライアントForm.chk医療_延長時間加算.Checked = True
            Else
                Me.クライアントForm.cmb医療_延長時間加算.Enabled = False
                Me.クライアントForm.chk医療_延長時間加算.Checked = False
            End If

            '難病等複数回訪問加算
            Me.クライアントForm.chk医療_難病複数回訪問加算.Checked = False
            Me.クライアントForm.cmb難病等複数回訪問加算_同一建物.SelectedIndex = -1
            If ._医療_訪問看護スケジュール.難病複数回訪問加算 Then
                Me.クライアントForm.chk医療_難病複数回訪問加算.Checked = True
                ' 複数名訪問_同一建物区分
                If Me.クライアントForm.cmb難病等複数回訪問加算_同一建物.Visible Then '初期化タイミングによって未描画の場合有るので
                    Dim sameBuilding As Integer = FCLib.fc.ToInt(._医療_訪問看護スケジュール.複数回訪問_同一建物区分)
                    If 2 <= sameBuilding Then Me.クライアントForm.cmb難病等複数回訪問加算_同一建物.SelectedIndex = sameBuilding - 1 Else Me.クライアントForm.cmb難病等複数回訪問加算_同一建物.SelectedIndex = 0 ' 保持データーは全角数字、comboは半角数字
                End If
            Else
                Me.クライアントForm.cmb難病等複数回訪問加算_同一建物.Enabled = False
            End If

            ' 乳幼児加算
            Me.クライアントForm.chk医療_乳幼児加算.Enabled = False '乳幼児は制御の自動設定対象
            If ._医療_訪問看護スケジュール.乳幼児加算 Then
                Me.クライアントForm.chk医療_乳幼児加算.Checked = True
                Me.クライアントForm.chk医療_乳幼児加算.Enabled = False
            Else
                Me.クライアントForm.chk医療_乳幼児加算.Checked = False
            End If

            '２４時間対応体制加算
            Me.クライアントForm.chk24時間対応体制加算.Checked = (FCLib.fc.ToInt(._医療_訪問看護スケジュール.体制加算_２４時間) = 2)

            Me.クライアントForm.chk医療_特別管理加算.Checked = False
            Me.クライアントForm.chk医療_特別管理加算_重.Checked = False
            ' Stored "2" ticks special management only, "3" also ticks the severe box, and any
            ' other value disables the severe box.
            Select Case FCLib.fc.ToInt(._医療_訪問看護スケジュール.特別管理加算)
                Case 2
                    '何もしないことが「ケアマネの指示等による加算」だが、慣れ親しんできた、特別管理加算で操作
                    Me.クライアントForm.chk医療_特別管理加算.Checked = True

                Case 3
                    Me.クライアントForm.chk医療_特別管理加算.Checked = True
                    Me.クライアントForm.chk医療_特別管理加算_重.Checked = True

                Case Else
                    '「ケアマネの指示等による加算」時は「特別管理加算Ⅰ」の時のみ操作可能とする。
                    Me.クライアントForm.chk医療_特別管理加算_重.Enabled = False

            End Select

            Me.クライアントForm.chk医療_特別管理加算_特例.Checked = (FCLib.fc.ToInt(._医療_訪問看護スケジュール.特別管理加算特例) = 2)

            '令和元年改定対応：すべて月２回以上にチェックを入れる形式に変更
            'チェック状態は月単位に保持するため、スケジュールでなく月単位情報を参照する
            Me.クライアントForm.chk管理療養費はすべて２回以上で算定.Checked = m月単位情報.is訪問看護管理療養費をすべて２回以上で算定

            '在宅患者連携指導加算
            Me.クライアントForm.chk医療_在宅患者連携指導加算.Checked = False
            If ._医療_訪問看護スケジュール.在宅患者連携指導加算 Then
                Me.クライアントForm.chk医療_在宅患者連携指導加算.Checked = True
            End If

            ' 表示上Click処理はとんでもない処理が走る為、ただチェックをいれる
            Me.クライアントForm.radio医療_情報提供療養費.Checked = False
            ' Radios are set through Checked only, which raises no Click, so their handler does
            ' not run here.
            If c医療_月間DB_データ.en療養費区分.情報提供療養費 = ._医療_訪問看護スケジュール._療養費区分 Then
                Me.クライアントForm.radio医療_情報提供療養費.Checked = True
            End If

            Me.クライアントForm.radio医療_ターミナルケア療養費.Checked = False
            If c医療_月間DB_データ.en療養費区分.ターミナルケア療養費 = ._医療_訪問看護スケジュール._療養費区分 Then
                Me.クライアントForm.radio医療_ターミナルケア療養費.Checked = True
            End If

            Me.クライアントForm.radio退院支援指導加算.Checked = False
            If c医療_月間DB_データ.en療養費区分.退院支援指導加算 = ._医療_訪問看護スケジュール._療養費区分 Then
                Me.クライアントForm.radio退院支援指導加算.Checked = True
            End If

            Me.クライアントForm.radio緊急訪問看護加算.Checked = False
            If c医療_月間DB_データ.en療養費区分.緊急訪問看護加算 = ._医療_訪問看護スケジュール._療養費区分 Then
                Me.クライアントForm.radio緊急訪問看護加算.Checked = True
            End If

            Me.クライアントForm.radio緊急訪問看護加算_精神科.Checked = False
            If c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算 = ._医療_訪問看護スケジュール._療養費区分 Then
                Me.クライアントForm.radio緊急訪問看護加算_精神科.Checked = True
            End If

            Me.クライアントForm.radio管理療養費_特例.Checked = False
            If c医療_月間DB_データ.en療養費区分.管理療養費 = ._医療_訪問看護スケジュール._療養費区分 Then
                Me.クライアントForm.radio管理療養費_特例.Checked = True
            End If

            ' Applies the enable rules of whichever standalone radio is checked, testing them in a
            ' fixed order.
            If Me.クライアントForm.radio医療_情報提供療養費.Checked Then
                Me.setEnableターミナルケアまたは情報提供関連(Me.クライアントForm.radio医療_情報提供療養費)
            ElseIf Me.クライアントForm.radio医療_ターミナルケア療養費.Checked Then
                Me.setEnableターミナルケアまたは情報提供関連(Me.クライアントForm.radio医療_ターミナルケア療養費)
            ElseIf Me.クライアントForm.radio退院支援指導加算.Checked Then
                Me.setEnableターミナルケアまたは情報提供関連(Me.クライアントForm.radio退院支援指導加算)
            ElseIf Me.クライアントForm.radio緊急訪問看護加算.Checked Then
                Me.setEnableターミナルケアまたは情報提供関連(Me.クライアントForm.radio緊急訪問看護加算)
            ElseIf Me.クライアントForm.radio緊急訪問看護加算_精神科.Checked Then
                Me.setEnableターミナルケアまたは情報提供関連(Me.クライアントForm.radio緊急訪問看護加算_精神科)
            ElseIf Me.クライアントForm.radio管理療養費_特例.Checked Then
                Me.setEnableターミナルケアまたは情報提供関連(Me.クライアントForm.radio管理療養費_特例)
            End If

            ' The category combo's handler is replayed so that its enable rules apply to the
            ' loaded values; the InvokeScreen2Data at its end returns at once because the guard is
            ' still set.
            If Me.クライアントForm.cmb医療_療養費区分.SelectedIndex <> -1 Then
                ' 療養費区分による表示内容選択
                クライアントForm_Value_Changed_医療(Me.クライアントForm.cmb医療_療養費区分, Nothing)
            End If

            If Me.クライアントForm.radio医療_情報提供療養費.Checked Then
                クライアントForm_Value_Changed_医療(Me.クライアントForm.radio医療_情報提供療養費, Nothing)
            End If

            If Me.クライアントForm.radio医療_ターミナルケア療養費.Checked Then
                クライアントForm_Value_Changed_医療(Me.クライアントForm.radio医療_ターミナルケア療養費, Nothing)
            End If

            ' The office's function-strengthening category is read here, after the handler
            ' replays, and becomes the baseline for the radio alert.
            selected事業所情報_機能強化型_区分 = jisyaJigyosyo.詳細_訪問看護_医療_機能強化型_区分

            With CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール
                Me.クライアントForm.chk精神科複数回訪問加算.Checked = .精神科複数回訪問加算

                Me.クライアントForm.cmb精神科複数回訪問加算_同一建物.SelectedIndex = -1
                If .精神科複数回訪問加算 Then
                    ' 複数名訪問_同一建物区分
                    If Me.クライアントForm.cmb精神科複数回訪問加算_同一建物.Visible Then '初期化タイミングによって未描画の場合有るので
                        Dim sameBuilding As Integer = FCLib.fc.ToInt(s医療スケジュール._医療_訪問看護スケジュール.複数回訪問_同一建物区分)
                        If 2 <= sameBuilding Then Me.クライアントForm.cmb精神科複数回訪問加算_同一建物.SelectedIndex = sameBuilding - 1 Else Me.クライアントForm.cmb精神科複数回訪問加算_同一建物.SelectedIndex = 0 ' 保持データーは全角数字、comboは半角数字
                    End If
                Else
                    Me.クライアントForm.cmb精神科複数回訪問加算_同一建物.Enabled = False
                End If

                ' Stored "1" selects イ, "2" selects ロ, and any other value selects なし.
                Select Case .精神科重症患者早期集中支援管理連携加算
                    Case "1"
                        Me.クライアントForm.rb精神科重症患者支援管理連携加算_イ.Checked = True
                    Case "2"
                        Me.クライアントForm.rb精神科重症患者支援管理連携加算_ロ.Checked = True
                    Case Else
                        Me.クライアントForm.rb精神科重症患者支援管理連携加算_なし.Checked = True
                End Select
            End With

            '月単位情報内容と実スケジュールの条件確認
            If String.IsNullOrEmpty(CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.更新キー) And
                    String.IsNullOrEmpty(m月単位情報.機能強化型訪問看護管理療養費_区分) Then
                ' A new medical schedule (empty update key) whose month record has no
                ' function-strengthening value takes the office's value.
                m月単位情報.機能強化型訪問看護管理療養費_区分 = selected事業所情報_機能強化型_区分
            End If

            ' An empty month value counts as なし; an unknown value leaves every radio as it was.
            If String.IsNullOrEmpty(m月単位情報.機能強化型訪問看護管理療養費_区分) OrElse m月単位情報.機能強化型訪問看護管理療養費_区分 = "1.なし" Then
                Me.クライアントForm.rb機能強化型_なし.Checked = True
            ElseIf m月単位情報.機能強化型訪問看護管理療養費_区分 = "2.機能強化型1" Then
                Me.クライアントForm.rb機能強化型_1.Checked = True
            ElseIf m月単位情報.機能強化型訪問看護管理療養費_区分 = "3.機能強化型2" Then
                Me.クライアントForm.rb機能強化型_2.Checked = True
            ElseIf m月単位情報.機能強化型訪問看護管理療養費_区分 = "4.機能強化型3" Then
                Me.クライアントForm.rb機能強化型_3.Checked = True
            End If

        End With

        ' For time-bearing schedules, the saved start and end decide which long-visit and
        ' multi-person controls may be used.
        If Not s医療スケジュール._医療_訪問看護スケジュール.is単独算定可能スケジュール Then
            s_Set開始終了時間からDisable(s医療スケジュール._医療_訪問看護スケジュール.サービス開始日時,
                                  s医療スケジュール._医療_訪問看護スケジュール.サービス終了日時)

        End If

        ' The derived hook runs before 初期表示_共通, so derived defaults are in place before the common
        ' display code.
        Me.extract初期表示処理(Me.jisyaJigyosyo)
        Me.初期表示_共通(m提供票日付リスト)

        ' Clearing the guard before the call is what lets this first InvokeScreen2Data write the
        ' loaded screen back into the schedule.
        Me.mIsScreen2Dataの処理中 = False
        Me.InvokeScreen2Data()

        ' Weekday buttons may be missing, so Nothing entries are skipped.
        For Each btn As MyButton In Me.画面_曜日ボタン
            If btn Is Nothing Then
                Continue For
            End If
            btn.Refresh()
        Next
    End Sub

    ''' <summary>
    ''' 基本療養費の選択既定値が「Ⅰ」なので、基本療夜間・早朝・深夜加算の選択既定値は、ない
    ''' でも、ただ×をつけただけだと、基本療養費「Ⅲ」なのか、「Ⅰ」なのか不明瞭なので
    ''' 「Ⅱ」・「Ⅲ」の場合に自動設定する
    ''' </summary>
    Private Sub s_Set夜間早朝深夜加算(Optional ByVal iBeginTime As Date = #12:00:00 AM#, Optional ByVal iEndTime As Date = #12:00:00 AM#)
        ' Works from the times being entered, or from the given times when they are not null, to
        ' pick the night, early-morning and late-night addition, the extension hours for
        ' psychiatric Ⅱ, and the long-visit and multi-person states.
        Dim wStart As Date = _入力中_開始時間
        Dim [wEnd] As Date = _入力中_終了時間

        ' Only the hour and minute of each argument are kept.
        If Not FCLib.mAdo.isNullDate(iBeginTime) Then wStart = FCLib.DateJp.CDate(FCLib.fc.d日付関係.時間HM(iBeginTime))
        If Not FCLib.mAdo.isNullDate(iEndTime) Then [wEnd] = FCLib.DateJp.CDate(FCLib.fc.d日付関係.時間HM(iEndTime))

        With Me.クライアントForm
            '夜間早朝深夜加算
            Dim p As Integer = DateDiff(DateInterval.Minute, wStart, [wEnd])
            ' A visit that crosses midnight gives a negative difference; adding 1440 fixes it, so
            ' 22:30 to 00:30 gives minus 1320 plus 1440, which is 120 minutes.
            If p < 0 Then p = p + 1440
            ' Psychiatric Ⅱ ticks the extension only for visits over 180 minutes and disables the
            ' time-band combo after picking its first item.
            If c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = selected療養費区分 Then
                If p <= 180 Then
                    Me.クライアントForm.chk医療_延長時間加算.Checked = (False)
                Else
                    Me.クライアントForm.chk医療_延長時間加算.Checked = (True)
                End If
                Me.クライアントForm.cmb医療_延長時間加算.Enabled = (True)
                ' The index is the visit's started hours minus 3, clamped to 0 to 5: 200 minutes
                ' gives Fix(259 / 60) = 4, so index 1; 180 minutes gives index 0; 600 minutes
                ' gives 10 minus 3, clamped to 5.
                Me.クライアントForm.cmb医療_延長時間加算.SelectedIndex = Math.Max( _
                                                0, Math.Min(5, CInt(Fix((p + 59) / 60)) - 3))

                .cmb医療_夜間早朝深夜加算.SelectedIndex = 0
                .cmb医療_夜間早朝深夜加算.Enabled = (False)
            Else
                ' Only basic Ⅰ and Ⅱ and psychiatric Ⅰ and Ⅲ go on to the time-band rules; every
                ' other category gets the first item and a disabled combo.
                If c医療_月間DB_データ.en療養費区分.療養費Ⅰ = selected療養費区分 OrElse _
                    c医療_月間DB_データ.en療養費区分.療養費Ⅱ = selected療養費区分 OrElse _
                    c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ = selected療養費区分 Then
                    'nop
                ElseIf c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ = selected療養費区分 Then
                    'nop
                Else
                    .cmb医療_夜間早朝深夜加算.SelectedIndex = 0
                    .cmb医療_夜間早朝深夜加算.Enabled = False
                    GoTo li_return
                End If

                '有り無し
                If .cmb医療_資格者区分.SelectedIndex <> -1 Then
                    ' A specialist-nurse qualification clears the time-band selection instead of
                    ' choosing one; any other qualification jumps to the automatic choice.
                    If .cmb医療_資格者区分.SelectedItem.ToString = "がん緩和ケア専門看護師" OrElse _
                        .cmb医療_資格者区分.SelectedItem.ToString = "褥瘡ケア専門看護師" OrElse _
                        .cmb医療_資格者区分.SelectedItem.ToString = "人工肛門ケア・人工膀胱ケア専門看護師" Then
                        '何もしない
                    Else
                        GoTo li_1
                    End If

                    .cmb医療_夜間早朝深夜加算.SelectedIndex = -1
                Else
' Also reached directly when no qualification is selected.
li_1:
                    .cmb医療_夜間早朝深夜加算.SelectedIndex = 0

                    '深夜
                    If wStart < #6:00:00 AM# OrElse #10:00:00 PM# < wStart OrElse _
                        [wEnd] < #6:00:00 AM# OrElse #10:00:00 PM# < [wEnd] Then
                        ' Late night wins when either end lies before 6:00 or after 22:00; for
                        ' example, a 21:30 to 22:30 visit selects index 2.
                        .cmb医療_夜間早朝深夜加算.SelectedIndex = 2

                    '夜間・早朝
                    ElseIf (#6:00:00 AM# <= wStart AndAlso wStart < #8:00:00 AM#) OrElse _
                        (#6:00:00 PM# < [wEnd] AndAlso [wEnd] <= #10:00:00 PM#) Then
                        ' Otherwise a start from 6:00 up to but not including 8:00, or an end
                        ' after 18:00 up to 22:00, selects index 1; for example, 7:00 to 8:00
                        ' selects 1, and 10:00 to 11:00 keeps 0.
                        .cmb医療_夜間早朝深夜加算.SelectedIndex = 1
                    End If
                End If

                ' Psychiatric Ⅰ and Ⅲ visits of 30 minutes or less cannot be multi-person, so the
                ' checkbox, companion and building combos are cleared and locked.
                If c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ = selected療養費区分 OrElse _
                    c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ = selected療養費区分 Then
                    '精神基本療養費Ⅰ,Ⅲ はtime -> 長時間　を呼び出し元で制御
                    If p <= 30 Then
                        .chk医療_複数名訪問看護加算.Checked = False
                        .chk医療_複数名訪問看護加算.Enabled = False
                        .cmb医療_複数名訪問_同行者区分.SelectedIndex = -1   '同行者区分 を含める
                        .cmb医療_複数名訪問_同行者区分.Enabled = False
                        .cmb複数名訪問看護加算_同一建物.SelectedIndex = -1
                        .cmb複数名訪問看護加算_同一建物.Enabled = False
                    Else
                        .chk医療_複数名訪問看護加算.Enabled = True
                    End If
                End If

                ' Long visit follows the 90-minute line both ways: 91 minutes ticks and enables
                ' it, and 90 minutes unticks and disables it.
                If p <= 90 Then
                    Me.クライアントForm.chk医療_長時間訪問看護加算.Checked = False
                    Me.クライアントForm.chk医療_長時間訪問看護加算.Enabled = False
                Else
                    Me.クライアントForm.chk医療_長時間訪問看護加算.Checked = True
                    Me.クライアントForm.chk医療_長時間訪問看護加算.Enabled = True
                End If
            End If
li_return:

        End With

    End Sub


    '入力中のスケジュール時間から, enableのON・OFFを制御するメソッド --旧イベント制御処理--
    Private Sub s_Set開始終了時間からDisable(ByVal iBeginTime As Date, ByVal iEndTime As Date)
        ' Unlike s_Set夜間早朝深夜加算, this only enables or disables controls and never ticks them; it
        ' returns at once if either time is null.
        If FCLib.mAdo.isNullDate(iBeginTime) OrElse _
            FCLib.mAdo.isNullDate(iEndTime) Then Exit Sub
        Dim wStart As Date = FCLib.DateJp.CDate(FCLib.fc.d日付関係.時間HM(iBeginTime))
        Dim [wEnd] As Date = FCLib.DateJp.CDate(FCLib.fc.d日付関係.時間HM(iEndTime))

        With Me.クライアントForm
            Dim p As Integer = DateDiff(DateInterval.Minute, wStart, [wEnd])
            If p < 0 Then p = p + 1440
            ' The long-visit rule applies only to basic Ⅰ and Ⅱ and psychiatric Ⅰ and Ⅲ; other
            ' categories skip to the multi-person rule.
            If c医療_月間DB_データ.en療養費区分.療養費Ⅰ = selected療養費区分 OrElse _
                c医療_月間DB_データ.en療養費区分.療養費Ⅱ = selected療養費区分 OrElse _
                c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ = selected療養費区分 Then
                'nop
            ElseIf c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ = selected療養費区分 Then
                'nop
            Else
                GoTo li_next
            End If

            If p <= 90 Then
                Me.クライアントForm.chk医療_長時間訪問看護加算.Enabled = False
            Else
                Me.クライアントForm.chk医療_長時間訪問看護加算.Enabled = True
            End If

li_next:
            ' Psychiatric Ⅰ and Ⅲ visits of 30 minutes or less lock multi-person and clear the
            ' companion and building combos, without unticking the checkbox itself.
            If c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ = selected療養費区分 OrElse _
                c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ = selected療養費区分 Then
                '精神基本療養費Ⅰ,Ⅲ はtime -> 長時間　を呼び出し元で制御
                If p <= 30 Then
                    .chk医療_複数名訪問看護加算.Enabled = False
                    .cmb医療_複数名訪問_同行者区分.SelectedIndex = -1   '同行者区分 を含める
                    .cmb医療_複数名訪問_同行者区分.Enabled = False
                    .cmb複数名訪問看護加算_同一建物.SelectedIndex = -1
                    .cmb複数名訪問看護加算_同一建物.Enabled = False
                Else
                    .chk医療_複数名訪問看護加算.Enabled = True
                End If

            End If

        End With

    End Sub

    ''' <summary>
    ''' Age is taken at the start date being entered; the infant addition is set automatically only
    ''' for basic Ⅰ or Ⅱ with one of the four regular qualifications, and otherwise it is cleared.
    ''' </summary>
    Private Function s_Set乳幼児幼児加算() As Boolean
        Dim age As Integer
        With Me.クライアントForm
            age = FCLib.fc.d日付関係.年齢(請求_利用者情報().生年月日, _入力中_開始日付)
            If (selected療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅰ OrElse _
                selected療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅱ) AndAlso _
                (.cmb医療_資格者区分.SelectedIndex = .cmb医療_資格者区分.FindStringExact("正看護師等") OrElse _
                .cmb医療_資格者区分.SelectedIndex = .cmb医療_資格者区分.FindStringExact("理学療法士等") OrElse _
                .cmb医療_資格者区分.SelectedIndex = .cmb医療_資格者区分.FindStringExact("作業療法士") OrElse _
                .cmb医療_資格者区分.SelectedIndex = .cmb医療_資格者区分.FindStringExact("准看護師")) Then
                ' Under age 6 ticks it, so a user aged 5 gets it and one aged 6 does not; the box
                ' stays disabled either way.
                If age < 6 Then
                    .chk医療_乳幼児加算.Checked = True
                Else
                    .chk医療_乳幼児加算.Checked = False
                End If
                .chk医療_乳幼児加算.Enabled = False
            Else
                s_SetDisableAll幼児乳幼児()
            End If
        End With
    End Function

#End Region

    ''' <summary>
    ''' Rebuilds the schedule from the screen: it collects every control into local values, writes
    ''' them into the medical data, aligns the service times, runs the validation messages,
    ''' regenerates the schedule and its units, and then writes the monthly items.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        ' Nested calls, including ones raised by control changes made below, return True without
        ' doing anything.
        If mIsScreen2Dataの処理中 = True Then Return True

        mIsScreen2Dataの処理中 = True

        ' The base class handles the common screen parts first.
        MyBase.InvokeScreen2Data()

        If mIs時間入力中 Then
            If Not FCLib.mAdo.isNullDate(_入力中_開始時間) AndAlso Not FCLib.mAdo.isNullDate(_入力中_終了時間) Then
                ' Medical processing is switched off around the helper so that the checkbox and
                ' combo changes it makes do not re-enter クライアントForm_Value_Changed_医療.
                Is医療訪問看護処理中 = False
                s_Set夜間早朝深夜加算()
                Is医療訪問看護処理中 = True
            End If
        End If

        ' The infant check needs a start date, so it is skipped until a date is known.
        If Not FCLib.mAdo.isNullDate(_入力中_開始日付) Then
            Is医療訪問看護処理中 = False
            s_Set乳幼児幼児加算()
            Is医療訪問看護処理中 = True
        End If

        ' Both aliases point into the current schedule; after the rebuild further below, the new
        ' schedule is reached through mData instead.
        Dim ms As c月間スケジュール13_訪問看護 = mData.スケジュールデータ
        Dim mH As c医療_月間DB_データ = ms._医療_訪問看護スケジュール

        '' 画面が主体となり、スケジュールデータを作り替える
        Dim 療養費区分 As c医療_月間DB_データ.en療養費区分 = c医療_月間DB_データ.en療養費区分.未指定

        Dim 資格者区分 As String = ""
        Dim 同行者区分 As String = ""
        Dim 在宅患者緊急時カンファレンス加算 As Boolean = False
        Dim 退院支援指導加算 As Boolean = False
        Dim 看護介護職員連携強化加算 As Boolean = False
        Dim 退院時共同指導加算 As String = ""
        Dim 長時間訪問看護加算 As Boolean = False
        Dim 緊急訪問看護加算 As Boolean = False
        Dim 延長時間加算 As String = ""
        Dim 難病複数回訪問加算 As Boolean = False
        Dim 乳幼児加算 As Boolean = False
        Dim 幼児加算 As Boolean = False
        Dim 夜間早朝加算 As Boolean = False
        Dim 深夜加算 As Boolean = False
        Dim 特別管理指導加算 As Boolean = False
        Dim 複数名訪問看護加算_回数 As String = ""
        Dim 複数回訪問_同一建物区分 As String = ""
        Dim 複数名訪問_同一建物区分 As String = ""

        ' A checked standalone radio decides the category before the combo does, in the order
        ' information, terminal care, discharge support, emergency, psychiatric emergency and
        ' management; only when none is checked is the combo used, and an unselected combo gives
        ' 未指定.
        With Me.クライアントForm
            .btnOK.Enabled = False

            '療養費区分
            If .radio医療_情報提供療養費.Checked Then
                療養費区分 = c医療_月間DB_データ.en療養費区分.情報提供療養費
            ElseIf .radio医療_ターミナルケア療養費.Checked Then
                療養費区分 = c医療_月間DB_データ.en療養費区分.ターミナルケア療養費
            ElseIf .radio退院支援指導加算.Checked Then
                療養費区分 = c医療_月間DB_データ.en療養費区分.退院支援指導加算
            ElseIf .radio緊急訪問看護加算.Checked Then
                療養費区分 = c医療_月間DB_データ.en療養費区分.緊急訪問看護加算
            ElseIf .radio緊急訪問看護加算_精神科.Checked Then
                療養費区分 = c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算
            ElseIf .radio管理療養費_特例.Checked Then
                療養費区分 = c医療_月間DB_データ.en療養費区分.管理療養費
            ElseIf -1 = Me.クライアントForm.cmb医療_療養費区分.SelectedIndex Then
                療養費区分 = c医療_月間DB_データ.en療養費区分.未指定
            Else
                療養費区分 = Me._selected療養費区分
            End If

            ' Reverses the load mapping, turning combo text back into the one-letter qualification
            ' code; unknown text leaves it empty.
            If .cmb医療_資格者区分.SelectedIndex <> -1 Then
                If .cmb医療_資格者区分.SelectedItem.ToString = "正看護師等" Then
                    資格者区分 = "正"
                ElseIf .cmb医療_資格者区分.SelectedItem.ToString = "理学療法士等" Then
                    資格者区分 = "理"
                ElseIf .cmb医療_資格者区分.SelectedItem.ToString = "作業療法士" Then
                    資格者区分 = "作"
                ElseIf .cmb医療_資格者区分.SelectedItem.ToString = "准看護師" Then
                    資格者区分 = "准"
                ElseIf .cmb医療_資格者区分.SelectedItem.ToString = "がん緩和ケア専門看護師" Then
                    資格者区分 = "が"
                ElseIf .cmb医療_資格者区分.SelectedItem.ToString = "褥瘡ケア専門看護師" Then
                    資格者区分 = "褥"
                ElseIf .cmb医療_資格者区分.SelectedItem.ToString = "人工肛門ケア・人工膀胱ケア専門看護師" Then
                    資格者区分 = "肛"

                End If
            End If

            ' Discharge-support and both emergency standalone categories carry no qualification.
            Select Case 療養費区分
                Case c医療_月間DB_データ.en療養費区分.退院支援指導加算, c医療_月間DB_データ.en療養費区分.緊急訪問看護加算, c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算
                    資格者区分 = ""
                Case Else
            End Select

            在宅患者緊急時カンファレンス加算 = .chk医療_在宅患者緊急時カンファレンス加算.Checked


            退院支援指導加算 = .chk医療_退院支援指導加算.Checked
            ' The twice-a-month and special guidance boxes are enabled only while the discharge
            ' conference is ticked; "3" means twice a month and "2" once.
            If .chk医療_退院時共同指導加算.Checked Then
                .chk医療_退院時共同指導加算_月２回.Enabled = True

                If .chk医療_退院時共同指導加算_月２回.Checked Then
                    退院時共同指導加算 = "3"
                Else
                    退院時共同指導加算 = "2"
                End If
                .chk医療_特別管理指導加算.Enabled = True
                If .chk医療_特別管理指導加算.Checked Then
                    特別管理指導加算 = True
                End If
            Else
                退院時共同指導加算 = ""
                .chk医療_退院時共同指導加算_月２回.Enabled = False
                .chk医療_特別管理指導加算.Enabled = False
            End If

            ' Companion, count and building values are read only while multi-person is ticked;
            ' otherwise the count is empty and the companion stays empty.
            If .chk医療_複数名訪問看護加算.Checked Then
                If -1 <> .cmb医療_複数名訪問_同行者区分.SelectedIndex Then
                    If .cmb医療_複数名訪問_同行者区分.SelectedItem.ToString = "正看護師等" Then
                        同行者区分 = "正"
                    ElseIf .cmb医療_複数名訪問_同行者区分.SelectedItem.ToString = "理学療法士等" Then
                        同行者区分 = "理"
                    ElseIf .cmb医療_複数名訪問_同行者区分.SelectedItem.ToString = "作業療法士" Then
                        同行者区分 = "作"
                    ElseIf .cmb医療_複数名訪問_同行者区分.SelectedItem.ToString = "准看護師" Then
                        同行者区分 = "准"
                    ElseIf .cmb医療_複数名訪問_同行者区分.SelectedItem.ToString = "看護補助者" Then
                        同行者区分 = "補"
                    ElseIf .cmb医療_複数名訪問_同行者区分.SelectedItem.ToString = "看護補助者（二）" Then
                        同行者区分 = "二"
                    ElseIf .cmb医療_複数名訪問_同行者区分.SelectedItem.ToString = "精神保健福祉士" Then
                        同行者区分 = "精"
                    End If
                End If

                ' Count indexes 1 to 3 become "1" to "3"; the blank item and no selection give an
                ' empty string.
                Select Case .cmb複数名訪問看護加算_回数.SelectedIndex
                    Case 1
                        複数名訪問看護加算_回数 = "1"
                    Case 2
                        複数名訪問看護加算_回数 = "2"
                    Case 3
                        複数名訪問看護加算_回数 = "3"
                    Case Else
                        複数名訪問看護加算_回数 = String.Empty
                End Select

                ' Building index 1 gives "2" and index 2 gives "3"; index 0, one person, leaves
                ' the value empty.
                If 1 <= .cmb複数名訪問看護加算_同一建物.SelectedIndex Then
                    複数名訪問_同一建物区分 = (.cmb複数名訪問看護加算_同一建物.SelectedIndex + 1).ToString  '保持は全角数字、comboは半角数字
                End If

            Else
                複数名訪問看護加算_回数 = String.Empty

            End If

            乳幼児加算 = .chk医療_乳幼児加算.Checked
            長時間訪問看護加算 = .chk医療_長時間訪問看護加算.Checked
            緊急訪問看護加算 = .chk医療_緊急訪問看護加算.Checked

            ' The extension is stored only while its checkbox is ticked, taking the numeric value
            ' of the selected item.
            If .chk医療_延長時間加算.Checked Then
                延長時間加算 = FCLib.fc.ToInt(Me.クライアントForm.cmb医療_延長時間加算.SelectedItem)
            End If

            難病複数回訪問加算 = .chk医療_難病複数回訪問加算.Checked
            ' Intractable-disease and psychiatric multiple visits share one building field, and
            ' the intractable-disease combo wins when both are ticked.
            If .chk医療_難病複数回訪問加算.Checked AndAlso 1 <= .cmb難病等複数回訪問加算_同一建物.SelectedIndex Then
                複数回訪問_同一建物区分 = (.cmb難病等複数回訪問加算_同一建物.SelectedIndex + 1).ToString  '保持は全角数字、comboは半角数字
            ElseIf .chk精神科複数回訪問加算.Checked AndAlso 1 <= .cmb精神科複数回訪問加算_同一建物.SelectedIndex Then
                複数回訪問_同一建物区分 = (.cmb精神科複数回訪問加算_同一建物.SelectedIndex + 1).ToString  '保持は全角数字、comboは半角数字
            End If

            If -1 <> .cmb医療_夜間早朝深夜加算.SelectedIndex Then
                If .cmb医療_夜間早朝深夜加算.SelectedItem.ToString = "夜間・早朝" Then
                    夜間早朝加算 = True
                ElseIf .cmb医療_夜間早朝深夜加算.SelectedItem.ToString = "深夜" Then
                    深夜加算 = True
                End If
            End If

            看護介護職員連携強化加算 = .chk看護介護職員連携強化加算.Checked

        End With

        ' The raw category is stored, including the three-or-more variants.
        mH._療養費区分 = 療養費区分

        ' An empty schedule time is taken from the medical data; otherwise the schedule time
        ' overwrites the medical data, so the two agree after this step.
        If FCLib.mAdo.isNullDate(mData.スケジュールデータ.サービス開始_日時) Then
            mData.スケジュールデータ.サービス開始_日時 = mH.サービス開始日時
        Else
            '期待動作
            mH.サービス開始日時 = mData.スケジュールデータ.サービス開始_日時
        End If

        If FCLib.mAdo.isNullDate(mData.スケジュールデータ.サービス終了_日時) Then
            mData.スケジュールデータ.サービス終了_日時 = mH.サービス終了日時
        Else
            '期待動作
            mH.サービス終了日時 = mData.スケジュールデータ.サービス終了_日時
        End If

        '情報提供療養費の１分,2分ずらしの処理
        '--------------↓↓↓↓------ 情報提供療養費
        If 療養費区分 = c医療_月間DB_データ.en療養費区分.情報提供療養費 Then
            ' Information provision is placed on the first selected calendar day at 00:41 to
            ' 01:29.
            For i = 1 To 31
                If Me.クライアントForm.dateカレンダー._My選択日リスト(i) = True Then
                    mH.サービス開始日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.西暦YMD_Date日指定(Me.クライアントForm.dateカレンダー._Myデフォルト年月, i)) & " 00:41")
                    CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス開始日時 = mH.サービス開始日時
                    mH.サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(mH.サービス開始日時) & " 01:29")
                    CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス終了日時 = mH.サービス終了日時
                    ' Per the existing notes, 区分 "2" shifts the medical times by one minute and
                    ' "3" by two; only the medical data receives the shift, while mH keeps the
                    ' unshifted times.
                    If mH.訪問看護情報提供療養費_区分 = "2" Then '２件目の場合は、1分ずらす
                        CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス開始日時 = mH.サービス開始日時.AddMinutes(1)
                        CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス終了日時 = mH.サービス終了日時.AddMinutes(1)
                    ElseIf mH.訪問看護情報提供療養費_区分 = "3" Then '３件目の場合は、2分ずらす
                        CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス開始日時 = mH.サービス開始日時.AddMinutes(2)
                        CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス終了日時 = mH.サービス終了日時.AddMinutes(2)
                    End If
                    Exit For
                End If
            Next
        ElseIf 療養費区分 = c医療_月間DB_データ.en療養費区分.ターミナルケア療養費 Then
            ' Terminal care is placed on the first selected calendar day at 00:53 to 01:38.
            For i = 1 To 31
                If Me.クライアントForm.dateカレンダー._My選択日リスト(i) = True Then
                    mH.サービス開始日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.西暦YMD_Date日指定(Me.クライアントForm.dateカレンダー._Myデフォルト年月, i)) & " 00:53")
                    CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス開始日時 = mH.サービス開始日時
                    mH.サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(mH.サービス開始日時) & " 01:38")
                    CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス終了日時 = mH.サービス終了日時
                    Exit For
                End If
            Next
            '------------------------↑↑↑↑-----
        ElseIf 療養費区分 = c医療_月間DB_データ.en療養費区分.退院支援指導加算 Then
            ' Discharge support keeps the date of the current medical start, uses 00:55 to 01:47,
            ' and writes these times to the schedule as well as to the medical data.
            mH.サービス開始日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(mH.サービス開始日時) & " 00:55")
            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス開始日時 = mH.サービス開始日時
            mData.スケジュールデータ.サービス開始_日時 = mH.サービス開始日時

            mH.サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(mH.サービス開始日時) & " 01:47")
            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス終了日時 = mH.サービス終了日時
            mData.スケジュールデータ.サービス終了_日時 = mH.サービス終了日時
        ElseIf 療養費区分 = c医療_月間DB_データ.en療養費区分.緊急訪問看護加算 OrElse 療養費区分 = c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算 Then
            mH.サービス開始日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(mH.サービス開始日時) & " 00:56")
            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス開始日時 = mH.サービス開始日時
            mData.スケジュールデータ.サービス開始_日時 = mH.サービス開始日時

            mH.サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(mH.サービス開始日時) & " 01:48")
            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス終了日時 = mH.サービス終了日時
            mData.スケジュールデータ.サービス終了_日時 = mH.サービス終了日時
        ElseIf 療養費区分 = c医療_月間DB_データ.en療養費区分.管理療養費 Then
            mH.サービス開始日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(mH.サービス開始日時) & " 00:58")
            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス開始日時 = mH.サービス開始日時
            mData.スケジュールデータ.サービス開始_日時 = mH.サービス開始日時

            mH.サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(mH.サービス開始日時) & " 01:49")
            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス終了日時 = mH.サービス終了日時
            mData.スケジュールデータ.サービス終了_日時 = mH.サービス終了日時

        End If

        ' The collected screen values replace the medical data fields; empty strings and False
        ' clear items that are no longer chosen.
        mH.資格者区分 = 資格者区分

        mH.在宅患者緊急時カンファレンス加算 = 在宅患者緊急時カンファレンス加算
        mH.退院支援指導加算 = 退院支援指導加算
        mH.退院時共同指導加算 = 退院時共同指導加算
        mH.複数名訪問看護加算 = 同行者区分
        mH.長時間訪問看護加算 = 長時間訪問看護加算
        mH.緊急訪問看護加算 = 緊急訪問看護加算
        mH.延長時間加算 = 延長時間加算
        mH.難病複数回訪問加算 = 難病複数回訪問加算
        mH.乳幼児加算 = 乳幼児加算
        mH.夜間早朝加算 = 夜間早朝加算
        mH.深夜加算 = 深夜加算
        mH.特別管理指導加算 = 特別管理指導加算
        mH.複数名訪問看護加算_回数 = 複数名訪問看護加算_回数
        mH.看護介護職員連携強化加算 = 看護介護職員連携強化加算
        mH.複数回訪問_同一建物区分 = 複数回訪問_同一建物区分
        mH.複数名訪問_同一建物区分 = 複数名訪問_同一建物区分

        医療_エラー情報 = ""
        ' Each check below overwrites the error text, so when several fail the last one reached is
        ' the one kept.
        If Me.クライアントForm.radio医療_ターミナルケア療養費.Checked Then
            If FCLib.mAdo.isNullDate(m月単位情報.死亡の状況_年月日) Then
                医療_エラー情報 = "「詳細」で死亡の状況を入力してください"
            End If
        End If

        If Me.クライアントForm.radio医療_情報提供療養費.Checked Then
            Dim is令和2年4月以降 As Boolean = False
            If (FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初) < 202004) Then
                is令和2年4月以降 = True
            End If
            ' The summary error needs all three sources empty; when is令和2年4月以降 is True the school
            ' summary of the month record is the second source, otherwise the schedule's 情報提供療養費2
            ' summary.
            If ("" = m月単位情報.提供した情報の概要) Then
                If (is令和2年4月以降 AndAlso "" = m月単位情報.提供した情報の概要_学校) _
                OrElse (Not is令和2年4月以降 AndAlso "" = mH.情報提供療養費2_提供した情報の概要) Then
                    If ("" = m月単位情報.提供した情報の概要_医療機関) Then
                        医療_エラー情報 = "「詳細」で提供した情報の概要を入力してください"
                        GoTo enumera_next1
                    End If
                End If
            End If
            ' The destination-name check mirrors the summary check, with municipality, school (or
            ' the schedule's 情報提供療養費2 name) and medical institution.
            If ("" = m月単位情報.情報提供先の市区町村の名称) Then
                If (is令和2年4月以降 AndAlso "" = m月単位情報.情報提供先の学校の名称) _
                OrElse (Not is令和2年4月以降 AndAlso "" = mH.情報提供療養費2_情報提供先の名称) Then
                    If ("" = m月単位情報.情報提供先の医療機関の名称) Then
                        医療_エラー情報 = "「詳細」で情報提供先の名称を入力してください"
                        GoTo enumera_next1
                    End If
                End If
            End If
enumera_next1:
        End If

        ' An emergency radio needs both the latest visit date and the location in the month
        ' record; a missing date is reported before a missing location.
        If Me.クライアントForm.radio緊急訪問看護加算.Checked OrElse Me.クライアントForm.radio緊急訪問看護加算_精神科.Checked Then
            Select Case True
                Case FCLib.mAdo.isNullDate(m月単位情報.特記事項８_同一緊急_直近の訪問日)
                    医療_エラー情報 = "「詳細」で算定した年月日を入力してください"
                Case String.IsNullOrEmpty(m月単位情報.特記事項８_同一緊急_所在地及び名称)
                    医療_エラー情報 = "「詳細」で所在地及び名称を入力してください"
            End Select
        End If

        If Me.クライアントForm.chk医療_乳幼児加算.Checked Then
            If 乳幼児加算 = False AndAlso
                幼児加算 = False Then
                医療_エラー情報 = "「乳幼児加算」「幼児加算」のいずれかを選択してください"
            End If

        End If

        ' Multi-person ticked without a companion is an error.
        If Me.クライアントForm.chk医療_複数名訪問看護加算.Checked Then
            If 同行者区分 = "" Then
                医療_エラー情報 = "(複数名訪問加算) 同行者区分 を選択してください"
            End If
        End If
        '精神基本療養費Ⅱは週３日限度のため、週４日目以降は登録ができない
        If c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = 療養費区分 Then
            ' Weekly mode counts the distinct first characters of weekday text across saved weekly
            ' psychiatric Ⅱ rows and the selected weekday buttons; four or more distinct days
            ' raise the error.
            If en.吹き出し_週間or月間.週間 = Me.データ_週間or月間 Then
                Dim list As New List(Of String)
                For Each item As c医療_週間DB_データ In mData.医療_請求_利用者情報.DB週間予定_リスト
                    If c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = item._療養費区分 AndAlso Not list.Contains(Mid(item.曜日, 1, 1)) Then
                        list.Add(Mid(item.曜日, 1, 1))
                    End If
                Next
                For Each btn In Me.画面_曜日ボタン
                    If btn IsNot Nothing AndAlso btn._MyIs選択状態 Then
                        If Not list.Contains(btn._My文字列) Then list.Add(btn._My文字列)
                    End If
                Next
                If 3 < list.Count Then
                    医療_エラー情報 = "精神基本療養費Ⅱは週３日限度のため、週４日目以降は登録できません"
                End If
            ElseIf en.吹き出し_週間or月間.月間 = Me.データ_週間or月間 Then
                ' Monthly mode walks the selected days, restarting the count at each new week
                ' start; selecting days 2, 3, 4 and 5 of one week reaches a count of 4 on the
                ' fourth day and raises the error.
                Dim week As Integer = 0
                Dim 日付_week As DateTime = FCLib.fc.d日付関係.週初日(FCLib.fc.d日付関係.月初(_入力中_開始日付))
                Dim ym As Integer = FCLib.fc.d日付関係.西暦YM_Int(_入力中_開始日付)
                For i = 1 To UBound(カレンダ_日付List)
                    If カレンダ_日付List(i) = True Then
                        If 日付_week <> FCLib.fc.d日付関係.週初日(FCLib.fc.d日付関係.西暦YM_Int2Date日指定(ym, i)) Then
                            日付_week = FCLib.fc.d日付関係.週初日(FCLib.fc.d日付関係.西暦YM_Int2Date日指定(ym, i))
                            week = 1
                        Else
                            week = week + 1
                        End If
                        If 3 < week Then
                            医療_エラー情報 = "精神基本療養費Ⅱは週３日限度のため、週４日目以降は登録できません"
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        '退院時共同指導加算は、複数選択はできない
        Dim isError As Boolean = False
        ' In monthly mode the discharge conference may sit on only one day; a second selected day
        ' stops the scan and sets the error.
        Dim 退院時共同指導加算_日 As Integer = 0
        If en.吹き出し_週間or月間.月間 = Me.データ_週間or月間 Then
            If Me.クライアントForm.chk医療_退院時共同指導加算.Checked Then
                Dim kounichi As Integer = 0
                For i = 1 To 31
                    If Me.クライアントForm.dateカレンダー._My選択日リスト(i) = True Then
                        退院時共同指導加算_日 = i
                        kounichi = kounichi + 1
                        If 1 < kounichi Then
                            isError = True
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        If isError Then
            医療_エラー情報 = "退院時共同指導加算は、月２回でも１回目の算定日に算定されるため、複数日には設定できません"
        End If

        ' Regenerates the schedule and its unit calculation from the data just written; the fields
        ' after this point are set on the regenerated schedule.
        mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()

        ' mH is dropped so that nothing after the rebuild writes through the old reference.
        mH = Nothing

        Dim s24体制加算 As String = ""
        Dim s特別管理区分 As String = ""
        Dim s特別管理区分_特例 As String = ""
        Dim bool在宅患者連携指導 As Boolean = False
        Dim boolSet訪問看護情報提供療養費 As Boolean = False
        Dim boolSet訪問看護_ターミナルケア療養費 As Boolean = False

        With Me.クライアントForm
            ' The 24-hour box is stored as "2.24時間対応", or an empty string when unticked.
            If .chk24時間対応体制加算.Checked Then
                s24体制加算 = "2.24時間対応"
            Else
                s24体制加算 = ""
            End If

            ' Special management is stored as "3" with the severe box ticked, "2" without it, and
            ' empty when unticked.
            If .chk医療_特別管理加算.Checked Then
                If .chk医療_特別管理加算_重.Checked Then
                    s特別管理区分 = "3"
                Else
                    s特別管理区分 = "2"
                End If
            Else
                s特別管理区分 = ""
            End If

            If .chk医療_特別管理加算_特例.Checked Then
                s特別管理区分_特例 = "2"
            End If


            bool在宅患者連携指導 = .chk医療_在宅患者連携指導加算.Checked
            boolSet訪問看護情報提供療養費 = .radio医療_情報提供療養費.Checked
            boolSet訪問看護_ターミナルケア療養費 = .radio医療_ターミナルケア療養費.Checked ' 画面項目を直接参照していたが、正式な経路で
        End With

        With CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール
            .体制加算_２４時間 = s24体制加算
            .特別管理加算 = s特別管理区分
            .特別管理加算特例 = s特別管理区分_特例
            .在宅患者連携指導加算 = bool在宅患者連携指導
        End With

        '画面の選択状態（ただち月単位情報に反映）
        With m月単位情報
            ' These month-wide flags are written to the month record at once, so they affect every
            ' visit of the month and not only this schedule.
            .訪問看護情報提供療養費 = boolSet訪問看護情報提供療養費
            .訪問看護ターミナルケア療養費 = boolSet訪問看護_ターミナルケア療養費
            .is訪問看護管理療養費をすべて２回以上で算定 = Me.クライアントForm.chk管理療養費はすべて２回以上で算定.Checked
        End With

        With CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール
            .精神科複数回訪問加算 = Me.クライアントForm.chk精神科複数回訪問加算.Checked
            ' なし is stored as empty, イ as "1" and ロ as "2", matching what 初期表示処理 reads back.
            If Me.クライアントForm.rb精神科重症患者支援管理連携加算_なし.Checked Then
                .精神科重症患者早期集中支援管理連携加算 = String.Empty
            ElseIf Me.クライアントForm.rb精神科重症患者支援管理連携加算_イ.Checked Then
                .精神科重症患者早期集中支援管理連携加算 = "1"
            ElseIf Me.クライアントForm.rb精神科重症患者支援管理連携加算_ロ.Checked Then
                .精神科重症患者早期集中支援管理連携加算 = "2"
            End If
        End With

        With Me.クライアントForm
            ' The radio choice overwrites the month record's function-strengthening value with the
            ' same strings that 初期表示処理 recognises.
            If .rb機能強化型_なし.Checked Then
                m月単位情報.機能強化型訪問看護管理療養費_区分 = "1.なし"
            ElseIf .rb機能強化型_1.Checked Then
                m月単位情報.機能強化型訪問看護管理療養費_区分 = "2.機能強化型1"
            ElseIf .rb機能強化型_2.Checked Then
                m月単位情報.機能強化型訪問看護管理療養費_区分 = "3.機能強化型2"
            ElseIf .rb機能強化型_3.Checked Then
                m月単位情報.機能強化型訪問看護管理療養費_区分 = "4.機能強化型3"
            End If
        End With

        ' The derived hook runs while the guard is still set, so its control changes cannot start
        ' another pass.
        extractInvokeScreen2Data()

        mIsScreen2Dataの処理中 = False
        Return True
    End Function

#Region "画面項目の制御"

#Region "共通メソッド"
    'アクティブになっているControlを取得し一覧にする
    Public Function f_GetChildControlsList(ByVal parent As Control) As ArrayList
        ' Walks the tree recursively, replacing each panel, group box, tab control, tab page or
        ' table layout with its descendants; containers themselves and ListViews are not returned.
        Dim ret As New ArrayList()
        For Each c As Control In parent.Controls
            If TypeOf c Is Panel OrElse _
                TypeOf c Is GroupBox OrElse _
                TypeOf c Is TabControl OrElse _
                TypeOf c Is TabPage OrElse _
                TypeOf c Is TableLayoutPanel Then
                ' Panel,GroupBox... ）の子のコントロールリストを追加

                ret.AddRange(f_GetChildControlsList(c))
            Else
                If Not TypeOf c Is ListView Then
                    '子のコントロールを追加
                    ret.Add(c)
                End If
            End If
        Next

        Return ret
    End Function

    Protected Overridable Function f_GetBase医療ControlList() As ArrayList
        ' Each top-level control in base医療 is expanded through its own children, so top-level
        ' controls are not added themselves; the two controls that sit outside base医療 are appended
        ' explicitly.
        mControlList = New ArrayList
        For Each c As Object In クライアントForm.base医療.Controls()
            Me.mControlList.AddRange(f_GetChildControlsList(c))
        Next

        ' 別レイアウト属性アり
        Me.mControlList.Add(クライアントForm.chk管理療養費はすべて２回以上で算定)
        Me.mControlList.Add(クライアントForm.gb機能強化型)
        Return mControlList
    End Function


#End Region


    ''' <summary>
    ''' Enables or disables the whole medical area around the standalone radios; controls other than
    ''' the radios, calendar, time boxes and detail buttons follow the opposite of the given radio's
    ''' checked state.
    ''' </summary>
    Private Sub setEnableターミナルケアまたは情報提供関連(ByVal iRadioButton As RadioButton)

        ' True means the other controls become usable; when it is False, their checkboxes are
        ' unticked before being disabled.
        Dim wBool As Boolean = Not (iRadioButton.Checked)

        With Me.クライアントForm
            For Each c As Control In f_GetBase医療ControlList()
                ' The basic-category panel is left untouched.
                If c.Equals(.pnl基本療養費) Then
                    'nop
                ElseIf c.Equals(.dateカレンダー) OrElse c.Equals(.time医療_開始時間) OrElse _
                    c.Equals(.time医療_終了時間) OrElse _
                    c.Equals(.radio医療_ターミナルケア療養費) OrElse _
                    c.Equals(.btn医療_死亡の状況) OrElse _
                    c.Equals(.radio医療_情報提供療養費) OrElse _
                    c.Equals(.radio退院支援指導加算) OrElse _
                    c.Equals(.radio緊急訪問看護加算) OrElse _
                    c.Equals(.radio緊急訪問看護加算_精神科) OrElse _
                    c.Equals(.radio管理療養費_特例) OrElse _
                    c.Equals(.btn詳細_緊急訪問加算) OrElse _
                    c.Equals(.btn医療_情報提供) Then

                    ' While any standalone radio is checked, the time boxes are disabled and
                    ' emptied and the other listed controls stay usable, so the user can still
                    ' switch radios or open details.
                    If .radio医療_情報提供療養費.Checked _
                    OrElse .radio医療_ターミナルケア療養費.Checked _
                    OrElse .radio退院支援指導加算.Checked _
                    OrElse .radio緊急訪問看護加算.Checked _
                    OrElse .radio緊急訪問看護加算_精神科.Checked _
                    OrElse .radio管理療養費_特例.Checked Then
                        If c.Equals(.time医療_開始時間) OrElse c.Equals(.time医療_終了時間) Then
                            c.Enabled = False
                            .time医療_開始時間.Text = ""
                            .time医療_終了時間.Text = ""
                        Else
                            c.Enabled = True
                        End If
                    Else
                        c.Enabled = True
                    End If

                ElseIf iRadioButton.Equals(.radio管理療養費_特例) AndAlso iRadioButton.Checked AndAlso _
                    (c.Equals(.rb機能強化型_なし) OrElse c.Equals(.rb機能強化型_1) OrElse _
                    c.Equals(.rb機能強化型_2) OrElse c.Equals(.rb機能強化型_3) OrElse _
                    c.Equals(.gb機能強化型) OrElse c.Equals(.lbl機能強化型) OrElse _
                    c.Equals(.chk管理療養費はすべて２回以上で算定)) Then
                    ' The management special case keeps the function-strengthening radios, their
                    ' group and label, and the twice-a-month management box usable.
                    c.Enabled = True

                Else
                    If Not wBool Then
                        ' 有効にするときは、制御を戻しておく
                        If TypeOf c Is CheckBox Then CType(c, CheckBox).Checked = False
                    End If

                    c.Enabled = wBool
                End If
            Next

            ' Each detail button follows its own radio regardless of the argument, and weekly mode
            ' then disables all standalone radios and their buttons.
            .btn医療_死亡の状況.Enabled = .radio医療_ターミナルケア療養費.Checked
            .btn医療_情報提供.Enabled = .radio医療_情報提供療養費.Checked
            .btn詳細_緊急訪問加算.Enabled = .radio緊急訪問看護加算.Checked
            .btn詳細_緊急訪問加算_精神科.Enabled = .radio緊急訪問看護加算_精神科.Checked
            If Me.データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
                .radio医療_ターミナルケア療養費.Enabled = False
                .btn医療_死亡の状況.Enabled = False
                .radio医療_情報提供療養費.Enabled = False
                .btn医療_情報提供.Enabled = False
                .radio退院支援指導加算.Enabled = False
                .radio緊急訪問看護加算.Enabled = False
                .btn詳細_緊急訪問加算.Enabled = False
                .radio緊急訪問看護加算_精神科.Enabled = False
                .btn詳細_緊急訪問加算_精神科.Enabled = False
                .radio管理療養費_特例.Enabled = False
            End If

        End With

    End Sub

    ''' <summary>
    ''' Sets the main additions all on or off; infant is left to its automatic rule.
    ''' </summary>
    Private Sub クライアントForm_setAll加算_医療(ByVal iIsOn As Boolean)
        With クライアントForm
            .chk医療_難病複数回訪問加算.Checked = iIsOn
            .chk医療_延長時間加算.Checked = iIsOn
            .chk医療_緊急訪問看護加算.Checked = iIsOn
            .chk医療_長時間訪問看護加算.Checked = iIsOn
            ' 乳幼児は制御の自動設定対象
            .chk医療_複数名訪問看護加算.Checked = iIsOn

            'combo
            If Not iIsOn Then
                ' When switching off, the extension combo keeps its value under psychiatric Ⅱ,
                ' whose extension stays usable.
                If .cmb医療_療養費区分.SelectedIndex <> -1 AndAlso 0 < InStr(.cmb医療_療養費区分.SelectedItem.ToString, "精神科基本療養費Ⅱ") Then
                    'nop
                Else
                    .cmb医療_延長時間加算.SelectedIndex = -1
                End If
                .cmb医療_複数名訪問_同行者区分.SelectedIndex = -1
                .cmb医療_夜間早朝深夜加算.SelectedIndex = -1
            End If
            ' From billing month 202004 the building combos follow the switch, and an enabled one
            ' with no selection gets index 0, the one-person entry.
            If 202004 <= FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初) Then
                .cmb難病等複数回訪問加算_同一建物.Enabled = iIsOn
                .cmb複数名訪問看護加算_同一建物.Enabled = iIsOn
                If .cmb難病等複数回訪問加算_同一建物.Enabled AndAlso .cmb難病等複数回訪問加算_同一建物.SelectedIndex < 0 Then
                    .cmb難病等複数回訪問加算_同一建物.SelectedIndex = 0
                End If
                If .cmb複数名訪問看護加算_同一建物.Enabled AndAlso .cmb複数名訪問看護加算_同一建物.SelectedIndex < 0 Then
                    .cmb複数名訪問看護加算_同一建物.SelectedIndex = 0
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Switching off first clears all additions, then each control's enabled state follows iIsOn,
    ''' subject to the category, duration and 202004 rules below.
    ''' </summary>
    Protected Overridable Sub クライアントForm_SetEnable基本療養費加算_医療(ByVal iIsOn As Boolean)
        If Not iIsOn Then
            クライアントForm_setAll加算_医療(iIsOn)
        End If
        With クライアントForm
            '難病等複数回訪問加算
            '選択される療養費区分が「精神療養費（Ⅰ）」のとき、「Ⅲ」のとき
            If .cmb医療_療養費区分.SelectedIndex <> -1 AndAlso 0 < InStr(.cmb医療_療養費区分.SelectedItem.ToString, "精神") Then
                ' Any category text containing 精神 forbids the intractable-disease addition and its
                ' building combo.
                .chk医療_難病複数回訪問加算.Checked = False
                .chk医療_難病複数回訪問加算.Enabled = False
                .cmb難病等複数回訪問加算_同一建物.SelectedIndex = -1 ' クリアしてから制御
                .cmb難病等複数回訪問加算_同一建物.Enabled = False
            Else
                .chk医療_難病複数回訪問加算.Enabled = iIsOn
                If 202004 <= FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初) AndAlso .chk医療_難病複数回訪問加算.Checked Then
                    ' クリアしてから制御
                    .cmb難病等複数回訪問加算_同一建物.Enabled = iIsOn
                    If .cmb難病等複数回訪問加算_同一建物.SelectedIndex < 0 Then
                        .cmb難病等複数回訪問加算_同一建物.SelectedIndex = 0
                    End If
                Else
                    .cmb難病等複数回訪問加算_同一建物.SelectedIndex = -1
                    .cmb難病等複数回訪問加算_同一建物.Enabled = False
                End If
            End If

            .chk医療_延長時間加算.Enabled = iIsOn
            .chk医療_緊急訪問看護加算.Enabled = iIsOn

            ' Long visit needs more than 30 minutes of entered time: 10:00 to 10:30 is exactly 30,
            ' so the box stays disabled.
            If 30 >= (_入力中_終了時間 - _入力中_開始時間).TotalMinutes Then
                .chk医療_長時間訪問看護加算.Enabled = False
            Else
                .chk医療_長時間訪問看護加算.Enabled = iIsOn
            End If

            .cmb医療_延長時間加算.Enabled = iIsOn

            .chk医療_複数名訪問看護加算.Enabled = iIsOn
            If .chk医療_複数名訪問看護加算.Checked Then
                .cmb医療_複数名訪問_同行者区分.Enabled = True
            Else
                .cmb医療_複数名訪問_同行者区分.Enabled = False
            End If
            ' The building combo for multi-person is usable only from billing month 202004 with
            ' multi-person ticked; otherwise it is cleared.
            If 202004 <= FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初) _
            AndAlso .chk医療_複数名訪問看護加算.Checked Then
                .cmb複数名訪問看護加算_同一建物.Enabled = True
                If .cmb複数名訪問看護加算_同一建物.SelectedIndex < 0 Then
                    .cmb複数名訪問看護加算_同一建物.SelectedIndex = 0
                End If
            Else
                .cmb複数名訪問看護加算_同一建物.SelectedIndex = -1
                .cmb複数名訪問看護加算_同一建物.Enabled = False
            End If

            .cmb医療_夜間早朝深夜加算.Enabled = iIsOn

            '精神科複数回訪問加算
            If .cmb医療_療養費区分.SelectedIndex <> -1 AndAlso 0 = InStr(.cmb医療_療養費区分.SelectedItem.ToString, "精神") Then
                .chk精神科複数回訪問加算.Checked = False ' 精神基本療養費(Ⅰ),(Ⅲ)以外 は、 常にULチェックなし & 操作不可
                .chk精神科複数回訪問加算.Enabled = False
                .cmb精神科複数回訪問加算_同一建物.SelectedIndex = -1 ' クリアしてから制御
                .cmb精神科複数回訪問加算_同一建物.Enabled = False
            Else
                .chk精神科複数回訪問加算.Enabled = iIsOn
                If 202004 <= FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初) AndAlso .chk精神科複数回訪問加算.Checked Then
                    ' クリアしてから制御
                    .cmb精神科複数回訪問加算_同一建物.Enabled = iIsOn
                    If .cmb精神科複数回訪問加算_同一建物.SelectedIndex < 0 Then
                        .cmb精神科複数回訪問加算_同一建物.SelectedIndex = 0
                    End If
                Else
                    .cmb精神科複数回訪問加算_同一建物.SelectedIndex = -1
                    .cmb精神科複数回訪問加算_同一建物.Enabled = False
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the category list with a blank entry and eight categories; each item's internal key
    ''' is the enum name, which changeSelected療養費区分 matches against.
    ''' </summary>
    Protected Overridable Sub クライアントForm_Set療養費区分()
        Dim wcmb医療_療養費区分 As cMyComboBox = クライアントForm.cmb医療_療養費区分

        'combo-1~4
        wcmb医療_療養費区分.Items.Clear()
        wcmb医療_療養費区分.Items.Add(New FCLib.cComboData("", ""))
        wcmb医療_療養費区分.Items.Add(New FCLib.cComboData("基本療養費(Ⅰ)", c医療_月間DB_データ.en療養費区分.療養費Ⅰ.ToString()))
        wcmb医療_療養費区分.Items.Add(New FCLib.cComboData("基本療養費(Ⅱ)", c医療_月間DB_データ.en療養費区分.療養費Ⅱ.ToString()))
        wcmb医療_療養費区分.Items.Add(New FCLib.cComboData("基本療養費(Ⅱ)・同一日に３人以上", c医療_月間DB_データ.en療養費区分.療養費Ⅱ３人以上.ToString()))
        wcmb医療_療養費区分.Items.Add(New FCLib.cComboData("基本療養費(Ⅲ)", c医療_月間DB_データ.en療養費区分.療養費Ⅲ.ToString()))
        wcmb医療_療養費区分.Items.Add(New FCLib.cComboData("精神基本療養費(Ⅰ)", c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ.ToString()))
        wcmb医療_療養費区分.Items.Add(New FCLib.cComboData("精神基本療養費(Ⅲ)", c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ.ToString()))
        wcmb医療_療養費区分.Items.Add(New FCLib.cComboData("精神基本療養費(Ⅲ)・同一日に３人以上", c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ３人以上.ToString()))
        wcmb医療_療養費区分.Items.Add(New FCLib.cComboData("精神基本療養費(Ⅳ)", c医療_月間DB_データ.en療養費区分.精神療養費Ⅳ.ToString()))

    End Sub

    ''' <summary>
    ''' Rebuilds the qualification list for the current category and type, then reselects the old
    ''' index when it still exists.
    ''' </summary>
    Protected Sub クライアントForm_Set資格者区分(ByVal type As en資格者コンボ区分)
        Dim wcmb医療_資格者区分 As cMyComboBox = クライアントForm.cmb医療_資格者区分
        Dim sel As Integer = wcmb医療_資格者区分.SelectedIndex
        'combo-5~6
        wcmb医療_資格者区分.Items.Clear()
        wcmb医療_資格者区分.Enabled = True
        wcmb医療_資格者区分.Items.Add(New FCLib.cComboData("", ""))
        wcmb医療_資格者区分.Items.Add(New FCLib.cComboData("正看護師等", "正看護師等"))
        If selecting療養費 Then
            wcmb医療_資格者区分.Items.Add(New FCLib.cComboData("理学療法士等", "理学療法士等"))
        Else
            wcmb医療_資格者区分.Items.Add(New FCLib.cComboData("作業療法士", "作業療法士"))
        End If
        If en資格者コンボ区分.不要 <> type Then
            wcmb医療_資格者区分.Items.Add(New FCLib.cComboData("准看護師", "准看護師"))
            If mIs精神科表示する AndAlso en資格者コンボ区分.全員 = type Then
                wcmb医療_資格者区分.Items.Add(New FCLib.cComboData("がん緩和ケア専門看護師", "がん緩和ケア専門看護師"))
                wcmb医療_資格者区分.Items.Add(New FCLib.cComboData("褥瘡ケア専門看護師", "褥瘡ケア専門看護師"))
                If 202004 <= FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初) Then
                    wcmb医療_資格者区分.Items.Add(New FCLib.cComboData("人工肛門ケア・人工膀胱ケア専門看護師", "人工肛門ケア・人工膀胱ケア専門看護師"))
                End If
            End If
        End If
        ' Clearing the items drops the selection, so an old index that no longer fits leaves it
        ' empty; for example, index 4 under 不要, which builds three items, ends unselected.
        If sel < wcmb医療_資格者区分.Items.Count Then
            wcmb医療_資格者区分.SelectedIndex = sel
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the companion list for the current category, keeps the old index when it still
    ''' fits, and disables the combo while multi-person is unticked.
    ''' </summary>
    Private Sub クライアントForm_Set同行者区分(ByVal type As en同行者コンボ区分)
        Dim wcmb複数名訪問_同行者区分 As cMyComboBox = クライアントForm.cmb医療_複数名訪問_同行者区分
        Dim sel As Integer = wcmb複数名訪問_同行者区分.SelectedIndex
        'combo-7
        wcmb複数名訪問_同行者区分.Items.Clear()
        If en同行者コンボ区分.不要 = type Then
            wcmb複数名訪問_同行者区分.Enabled = False
            Exit Sub
        End If
        wcmb複数名訪問_同行者区分.Enabled = True
        wcmb複数名訪問_同行者区分.Items.Add(New FCLib.cComboData("", ""))
        wcmb複数名訪問_同行者区分.Items.Add(New FCLib.cComboData("正看護師等", "正看護師等"))
        If selecting療養費 Then
            wcmb複数名訪問_同行者区分.Items.Add(New FCLib.cComboData("理学療法士等", "理学療法士等"))
        Else
            wcmb複数名訪問_同行者区分.Items.Add(New FCLib.cComboData("作業療法士", "作業療法士"))
        End If
        wcmb複数名訪問_同行者区分.Items.Add(New FCLib.cComboData("准看護師", "准看護師"))
        wcmb複数名訪問_同行者区分.Items.Add(New FCLib.cComboData("看護補助者", "看護補助者"))
        ' The psychiatric list has 精神保健福祉士 as its sixth entry, and other lists have 看護補助者（二） there
        ' instead.
        If mIs精神科表示する AndAlso en同行者コンボ区分.精神科 = type Then
            wcmb複数名訪問_同行者区分.Items.Add(New FCLib.cComboData("精神保健福祉士", "精神保健福祉士"))
        Else
            wcmb複数名訪問_同行者区分.Items.Add(New FCLib.cComboData("看護補助者（二）", "看護補助者（二）"))
        End If
        If sel < wcmb複数名訪問_同行者区分.Items.Count Then
            wcmb複数名訪問_同行者区分.SelectedIndex = sel
        End If
        If Not クライアントForm.chk医療_複数名訪問看護加算.Checked Then
            wcmb複数名訪問_同行者区分.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the count combo with a blank entry and three counts whose keys are "1" to "3"; it
    ''' starts disabled.
    ''' </summary>
    Private Sub クライアントForm_Set複数名訪問加算_回数()    '詳細レイアウト
        With クライアントForm.cmb複数名訪問看護加算_回数
            .Items.Clear()
            .Items.Add(New FCLib.cComboData("", ""))
            .Items.Add(New FCLib.cComboData("1日1回", "1"))
            .Items.Add(New FCLib.cComboData("1日2回", "2"))
            .Items.Add(New FCLib.cComboData("1日3回以上", "3"))
            .Enabled = False
        End With

    End Sub

    ''' <summary>
    ''' The count combo is always disabled here; basic Ⅰ to Ⅲ with 看護補助者（二） keep their count,
    ''' psychiatric categories keep their selection, and every other case clears it.
    ''' </summary>
    Private Sub クライアントForm_SetEnble複数名訪問加算回数() '詳細レイアウト
        If クライアントForm.chk医療_複数名訪問看護加算.Checked AndAlso クライアントForm.cmb医療_複数名訪問_同行者区分.SelectedIndex <> -1 Then
            Select Case selected療養費区分
                Case c医療_月間DB_データ.en療養費区分.療養費Ⅰ, c医療_月間DB_データ.en療養費区分.療養費Ⅱ, c医療_月間DB_データ.en療養費区分.療養費Ⅲ
                    If "看護補助者（二）" <> クライアントForm.cmb医療_複数名訪問_同行者区分.SelectedItem.ToString Then
                        クライアントForm.cmb複数名訪問看護加算_回数.SelectedIndex = -1
                    End If
                    クライアントForm.cmb複数名訪問看護加算_回数.Enabled = False
                    Return
                Case c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ, c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ, c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ, c医療_月間DB_データ.en療養費区分.精神療養費Ⅳ
                    ' 精神関連のサービスは、複数回訪問しても別途の加算はない。
                    クライアントForm.cmb複数名訪問看護加算_回数.Enabled = False
                    Return
            End Select
        End If
        クライアントForm.cmb複数名訪問看護加算_回数.SelectedIndex = -1
        クライアントForm.cmb複数名訪問看護加算_回数.Enabled = False
    End Sub

    ''' <summary>
    ''' Fills the three building combos with the same three entries and shows them only for billing
    ''' month 202004 or later; the one-person entry has an empty key.
    ''' </summary>
    Private Sub クライアントForm_Set同一建物区分()
        'combo-15~18
        With クライアントForm
            Dim wcmbs As ComboBox() = {.cmb難病等複数回訪問加算_同一建物, .cmb複数名訪問看護加算_同一建物, .cmb精神科複数回訪問加算_同一建物}
            Dim wcmb As ComboBox
            For Each c As ComboBox In wcmbs
                wcmb = c
                wcmb.Items.Clear()
                wcmb.Items.Add(New FCLib.cComboData("同一建物内1人", ""))
                wcmb.Items.Add(New FCLib.cComboData("同一建物内2人", "2"))
                wcmb.Items.Add(New FCLib.cComboData("同一建物内3人以上", "3"))
                If 202004 <= FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初) Then
                    c.Visible = True
                Else
                    c.Visible = False
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Ticks or unticks every management addition at once.
    ''' </summary>
    Private Sub クライアントForm_SetAll管理療養費加算(ByVal iIsOk As Boolean)

        With クライアントForm
            ' ・管理療養費(特別管理加算Ｉ、Ⅱの算定対象者以外)
            '  24時間対応体制、緊急時在宅患者連携指導加算、特別管理加算Ｉ、Ⅱ　を行っている場合に
            Me.クライアントForm.chk24時間対応体制加算.Checked = iIsOk
            Me.クライアントForm.chk医療_特別管理加算.Checked = iIsOk
            Me.クライアントForm.chk医療_特別管理加算_重.Checked = iIsOk
            Me.クライアントForm.chk医療_特別管理加算_特例.Checked = iIsOk

            ' ・退院時共同指導加算()
            ' ・特別管理指導加算()
            Me.クライアントForm.chk医療_退院時共同指導加算.Checked = iIsOk
            Me.クライアントForm.chk医療_退院時共同指導加算_月２回.Checked = iIsOk
            Me.クライアントForm.chk医療_特別管理指導加算.Checked = iIsOk
            Me.クライアントForm.chk医療_退院支援指導加算.Checked = iIsOk
            Me.クライアントForm.chk医療_在宅患者連携指導加算.Checked = iIsOk
            Me.クライアントForm.chk医療_在宅患者緊急時カンファレンス加算.Checked = iIsOk
        End With


    End Sub

    ''' <summary>
    ''' Switching off unticks everything first; in weekly mode, switching on returns early so the
    ''' items disabled for weekly schedules stay disabled.
    ''' </summary>
    Private Sub クライアントForm_SetEnableAll管理療養費加算(ByVal iIsOk As Boolean, Optional ByVal iIs週間 As Boolean = False)
        If Not iIsOk Then クライアントForm_SetAll管理療養費加算(False)
        If iIs週間 AndAlso iIsOk Then Exit Sub
        With クライアントForm
            ' ・管理療養費(特別管理加算Ｉ、Ⅱの算定対象者以外)
            '  24時間対応体制、緊急時在宅患者連携指導加算、特別管理加算Ｉ、Ⅱ　を行っている場合に
            .chk24時間対応体制加算.Enabled = iIsOk
            .chk医療_特別管理加算.Enabled = iIsOk
            .chk医療_特別管理加算_重.Enabled = iIsOk
            .chk医療_特別管理加算_特例.Enabled = iIsOk

            ' ・退院時共同指導加算()
            ' ・特別管理指導加算()

            .chk医療_退院時共同指導加算.Enabled = iIsOk
            ' The twice-a-month and special guidance boxes stay disabled here and are enabled only
            ' when the discharge conference box is ticked.
            .chk医療_退院時共同指導加算_月２回.Enabled = False
            .chk医療_特別管理指導加算.Enabled = False
            .chk医療_退院支援指導加算.Enabled = iIsOk
            .chk医療_在宅患者連携指導加算.Enabled = iIsOk
            .chk医療_在宅患者緊急時カンファレンス加算.Enabled = iIsOk
        End With
    End Sub

    ''' <summary>
    ''' For 准看護師, the two coordination items are unticked and locked, while the discharge items stay
    ''' usable.
    ''' </summary>
    Private Sub クライアントForm_SetEnable管理療養費加算_准看護師選択時(ByVal iIs週間 As Boolean)
        With Me.クライアントForm
            ' 118頁【准看護師の場合】
            '   ②緊急時在宅患者訪問連携指導加算できない   
            .chk医療_在宅患者連携指導加算.Checked = False
            .chk医療_在宅患者緊急時カンファレンス加算.Checked = False
        End With

        With Me.クライアントForm
            ' 118頁【准看護師の場合】
            '   ①退院時指導加算しか算定できない
            '主治医等
            .chk医療_退院時共同指導加算.Enabled = True
            .chk医療_退院時共同指導加算_月２回.Enabled = False
            .chk医療_特別管理指導加算.Enabled = False
            .chk医療_退院支援指導加算.Enabled = True
            .chk医療_在宅患者連携指導加算.Enabled = False
            .chk医療_在宅患者緊急時カンファレンス加算.Enabled = False
        End With

    End Sub

    ''' <summary>
    ''' Specialist nurses lose 24-hour, special management and coordination items; in weekly mode
    ''' they are only unticked, and their enabled state is left as it was.
    ''' </summary>
    Private Sub クライアントForm_SetEnable管理療養費加算_がん緩和Or褥瘡_選択時(ByVal iIs週間 As Boolean)
        '精神系・准看では再計算
        ' 選択時:
        With Me.クライアントForm ' 基本療養費(Ⅲ)ＯＲ精神基本療養費(Ⅲ)が選択された時
            ' ・管理療養費(特別管理加算Ｉ、Ⅱの算定対象者以外)
            '  24時間対応体制、緊急時在宅患者連携指導加算、特別管理加算Ｉ、Ⅱ　を解除
            .chk24時間対応体制加算.Checked = False
            .chk医療_特別管理加算.Checked = False
            .chk医療_特別管理加算_重.Checked = False
            .chk医療_特別管理加算_特例.Checked = False
            .chk医療_在宅患者連携指導加算.Checked = False
            .chk医療_在宅患者緊急時カンファレンス加算.Checked = False
        End With
        If iIs週間 Then Exit Sub
        With Me.クライアントForm ' 基本療養費(Ⅲ)ＯＲ精神基本療養費(Ⅲ)が選択された時
            ' ・管理療養費(特別管理加算Ｉ、Ⅱの算定対象者以外)
            '  24時間対応体制、緊急時在宅患者連携指導加算、特別管理加算Ｉ、Ⅱ　を操作不可
            .chk24時間対応体制加算.Enabled = False
            .chk医療_特別管理加算.Enabled = False
            .chk医療_特別管理加算_重.Enabled = False
            .chk医療_特別管理加算_特例.Enabled = False

            ' ・退院時共同指導加算()
            '   ↓
            '   主治医等
            .chk医療_退院時共同指導加算.Enabled = True
            .chk医療_退院時共同指導加算_月２回.Enabled = False
            .chk医療_特別管理指導加算.Enabled = False
            .chk医療_退院支援指導加算.Enabled = True
            '   ↓
            '   在宅患者緊急時連携指導加算をあわせて算定する場合
            '   一人の利用者に対し月一回を限度とする
            ' ・在宅患者連携指導加算()
            .chk医療_在宅患者連携指導加算.Enabled = False
            '　在宅患者訪問緊急時カンファレンス加算()
            .chk医療_在宅患者緊急時カンファレンス加算.Enabled = False
        End With

    End Sub

    ''' <summary>
    ''' Finds the enum value whose name equals the selected item's internal key; the blank item
    ''' matches nothing and gives 未指定.
    ''' </summary>
    Private Sub changeSelected療養費区分()
        '療養費のcmbBoxから呼ばれる
        Dim combo As FCLib.cComboData = CType(クライアントForm.cmb医療_療養費区分.SelectedItem, FCLib.cComboData)
        Dim 項目 As c医療_月間DB_データ.en療養費区分
        For Each 項目 In [Enum].GetValues(GetType(c医療_月間DB_データ.en療養費区分))
            If combo.内部キー = [Enum].GetName(GetType(c医療_月間DB_データ.en療養費区分), 項目) Then
                selected療養費区分 = 項目
                Exit Sub
            End If
        Next
        selected療養費区分 = c医療_月間DB_データ.en療養費区分.未指定
    End Sub

    ''' <summary>
    ''' Central handler for billing controls: combos drive category and qualification rules,
    ''' checkboxes open or close their dependent inputs, and radios switch the standalone modes;
    ''' every path then runs the derived hook, the office alert and InvokeScreen2Data.
    ''' </summary>
    Protected Sub クライアントForm_Value_Changed_医療(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Is医療訪問看護処理中 Then
            Exit Sub
        End If

        If TypeOf sender Is cMyComboBox Then
            Dim mycombo As cMyComboBox = CType(sender, cMyComboBox)
            With Me.クライアントForm

                ' A category change resets which additions, qualifications and companions fit the
                ' new category before anything else runs.
                If mycombo.Equals(.cmb医療_療養費区分) Then
                    changeSelected療養費区分()

                    '基本療養費ごとの制御
                    Select Case selected療養費区分
                        ' Basic Ⅰ and Ⅱ open the additions but keep the extension off; monthly
                        ' mode offers every qualification and weekly mode only the nurses.
                        Case c医療_月間DB_データ.en療養費区分.療養費Ⅰ, c医療_月間DB_データ.en療養費区分.療養費Ⅱ
                            ' 選択時:
                            クライアントForm_SetEnable基本療養費加算_医療(True)
                            .chk医療_延長時間加算.Checked = False
                            .chk医療_延長時間加算.Enabled = False
                            .cmb医療_延長時間加算.Enabled = False
                            ' 資格区分　
                            If en.吹き出し_週間or月間.月間 = Me.データ_週間or月間 Then
                                クライアントForm_Set資格者区分(en資格者コンボ区分.全員)
                            ElseIf en.吹き出し_週間or月間.週間 = Me.データ_週間or月間 Then
                                クライアントForm_Set資格者区分(en資格者コンボ区分.正看等と准看のみ)
                            End If

                            クライアントForm_Set同行者区分(en同行者コンボ区分.通常)


                        ' Basic Ⅲ and psychiatric Ⅳ close every addition, clear the management
                        ' additions and empty both qualification and companion choices.
                        Case c医療_月間DB_データ.en療養費区分.療養費Ⅲ, c医療_月間DB_データ.en療養費区分.精神療養費Ⅳ
                            ' 選択時:
                            クライアントForm_SetEnable基本療養費加算_医療(False)
                            クライアントForm_SetEnableAll管理療養費加算(False, en.吹き出し_週間or月間.週間 = Me.データ_週間or月間)
                            ' 資格区分　
                            クライアントForm_Set資格者区分(en資格者コンボ区分.不要)

                            ' 同行者区分
                            クライアントForm_Set同行者区分(en同行者コンボ区分.不要)


                        ' Psychiatric Ⅰ and Ⅲ forbid intractable-disease and extension, and use
                        ' the nurse-only qualification list and the psychiatric companion list.
                        Case c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ, c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ

                            '精神科基本療養費1,3 では、難病は不可
                            .chk医療_難病複数回訪問加算.Checked = False
                            .chk医療_難病複数回訪問加算.Enabled = False

                            ' 延長時間(退院時)は常に操作不可
                            .chk医療_延長時間加算.Checked = False
                            .chk医療_延長時間加算.Enabled = False

                            ' 資格者区分
                            クライアントForm_Set資格者区分(en資格者コンボ区分.正看等と准看のみ)

                            ' 同行者区分
                            クライアントForm_Set同行者区分(en同行者コンボ区分.精神科)

                            ' 同一建物数
                            .cmb難病等複数回訪問加算_同一建物.SelectedIndex = -1
                            .cmb難病等複数回訪問加算_同一建物.Enabled = False

                        ' Psychiatric Ⅱ clears and locks the visit additions but always allows the
                        ' extension.
                        Case c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ
                            .chk医療_難病複数回訪問加算.Checked = False
                            .chk医療_緊急訪問看護加算.Checked = False
                            .chk医療_長時間訪問看護加算.Checked = False
                            .chk医療_複数名訪問看護加算.Checked = False
                            .cmb医療_複数名訪問_同行者区分.SelectedIndex = -1
                            .cmb医療_夜間早朝深夜加算.SelectedIndex = -1

                            '精神科基本療養費2 では、延長時間(退院時)は常に操作可
                            .chk医療_延長時間加算.Enabled = True
                            .cmb医療_延長時間加算.Enabled = True

                            .chk医療_難病複数回訪問加算.Enabled = False
                            .cmb難病等複数回訪問加算_同一建物.SelectedIndex = -1
                            .cmb難病等複数回訪問加算_同一建物.Enabled = False
                            .chk医療_緊急訪問看護加算.Enabled = False
                            .chk医療_長時間訪問看護加算.Enabled = False
                            .chk医療_複数名訪問看護加算.Enabled = False
                            .cmb医療_複数名訪問_同行者区分.Enabled = False
                            .cmb複数名訪問看護加算_同一建物.SelectedIndex = -1
                            .cmb複数名訪問看護加算_同一建物.Enabled = False
                            .cmb医療_夜間早朝深夜加算.Enabled = False
                            ' 資格者区分　
                            クライアントForm_Set資格者区分(en資格者コンボ区分.不要)

                            ' 同行者区分
                            クライアントForm_Set同行者区分(en同行者コンボ区分.不要)

                    End Select
                    ' The psychiatric multiple-visit and severe-patient items are usable only for
                    ' psychiatric categories and are cleared for the others.
                    Select Case selected療養費区分
                        '基本療養費Ⅰ~Ⅲ
                        Case c医療_月間DB_データ.en療養費区分.療養費Ⅰ, c医療_月間DB_データ.en療養費区分.療養費Ⅱ, c医療_月間DB_データ.en療養費区分.療養費Ⅲ
                            .chk精神科複数回訪問加算.Checked = False
                            .chk精神科複数回訪問加算.Enabled = False
                            .cmb精神科複数回訪問加算_同一建物.SelectedIndex = -1
                            .cmb精神科複数回訪問加算_同一建物.Enabled = False

                        Case c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ, c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ _
                            , c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ, c医療_月間DB_データ.en療養費区分.精神療養費Ⅳ
                            .chk精神科複数回訪問加算.Enabled = True
                            .pnl精神科重症患者支援管理連携加算.Enabled = True

                        Case Else
                            .chk精神科複数回訪問加算.Enabled = False
                            .chk精神科複数回訪問加算.Checked = False
                            .cmb精神科複数回訪問加算_同一建物.SelectedIndex = -1
                            .cmb精神科複数回訪問加算_同一建物.Enabled = False
                            .pnl精神科重症患者支援管理連携加算.Enabled = False
                            .rb精神科重症患者支援管理連携加算_なし.Checked = False
                            .rb精神科重症患者支援管理連携加算_イ.Checked = False
                            .rb精神科重症患者支援管理連携加算_ロ.Checked = False
                    End Select
                    ' The raw value is checked here because the folded property turns 療養費Ⅱ３人以上
                    ' into 療養費Ⅱ, which had just received the full list.
                    If Me.selected実際の療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅱ３人以上 Then
                        クライアントForm_Set資格者区分(en資格者コンボ区分.正看等と准看のみ)
                    End If

                    '複数名訪問看護加算_回数利用可否 の制御
                    クライアントForm_SetEnble複数名訪問加算回数()

                    ' The time-band choice is redone only when both times are known.
                    extractChanged療養費区分ComboBox()

                    If FCLib.mAdo.isNullDate(_入力中_開始時間) OrElse FCLib.mAdo.isNullDate(_入力中_終了時間) Then
                        'nop
                    Else
                        '夜間早朝深夜加算の自動選択
                        s_Set夜間早朝深夜加算()
                    End If


                ElseIf mycombo.Equals(.cmb医療_資格者区分) Then
                    ' Basic Ⅲ and psychiatric Ⅱ and Ⅳ have fixed rules, so a qualification change
                    ' there does nothing.
                    If c医療_月間DB_データ.en療養費区分.療養費Ⅲ = selected療養費区分 OrElse _
                        c医療_月間DB_データ.en療養費区分.精神療養費Ⅳ = selected療養費区分 Then
                        'nop
                    ElseIf c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = selected療養費区分 Then
                        'nop
                    Else
                        '資格者区分ごとの制御
                        If .cmb医療_資格者区分.SelectedIndex <> -1 Then
                            If .cmb医療_資格者区分.SelectedItem.ToString = "がん緩和ケア専門看護師" OrElse _
                                .cmb医療_資格者区分.SelectedItem.ToString = "褥瘡ケア専門看護師" OrElse _
                                .cmb医療_資格者区分.SelectedItem.ToString = "人工肛門ケア・人工膀胱ケア専門看護師" Then
                                '' がん緩和ケア専門看護師/褥瘡ケア専門看護師 選択時:
                                クライアントForm_SetEnable基本療養費加算_医療(False)
                                クライアントForm_SetEnable管理療養費加算_がん緩和Or褥瘡_選択時(en.吹き出し_週間or月間.週間 = Me.データ_週間or月間)
                            Else
                                クライアントForm_SetEnable基本療養費加算_医療(True)
                                If c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ <> selected療養費区分 Then
                                    .chk医療_延長時間加算.Checked = False
                                    .chk医療_延長時間加算.Enabled = False
                                    .cmb医療_延長時間加算.Enabled = False
                                End If

                                ' Regular nurses and therapists get all management additions; 准看護師
                                ' gets 24-hour and special management but not the coordination
                                ' items.
                                If .cmb医療_資格者区分.SelectedItem.ToString = "正看護師等" OrElse _
                                    .cmb医療_資格者区分.SelectedItem.ToString = "理学療法士等" OrElse _
                                    .cmb医療_資格者区分.SelectedItem.ToString = "作業療法士" Then
                                    ' 選択時:
                                    クライアントForm_SetEnableAll管理療養費加算(True, en.吹き出し_週間or月間.週間 = Me.データ_週間or月間)
                                ElseIf .cmb医療_資格者区分.SelectedItem.ToString = "准看護師" Then
                                    .chk医療_特別管理加算.Enabled = True
                                    .chk24時間対応体制加算.Enabled = True
                                    クライアントForm_SetEnable管理療養費加算_准看護師選択時(en.吹き出し_週間or月間.週間 = Me.データ_週間or月間)
                                    .chk医療_在宅患者連携指導加算.Enabled = False
                                End If

                                '夜間早朝深夜加算の自動選択
                                If FCLib.mAdo.isNullDate(_入力中_開始時間) OrElse FCLib.mAdo.isNullDate(_入力中_終了時間) Then
                                    'nop
                                Else
                                    s_Set夜間早朝深夜加算()
                                End If
                            End If
                        End If
                    End If

                ElseIf mycombo.Equals(.cmb医療_複数名訪問_同行者区分) Then

                    クライアントForm_SetEnble複数名訪問加算回数()
                End If

            End With

        End If

        If TypeOf sender Is CheckBox Then
            Dim mycheck As CheckBox = CType(sender, CheckBox)
            With Me.クライアントForm

                ' Ticking multi-person opens its companion combo and, from 202004, the building
                ' combo with one person preselected; unticking clears both, and the count rule is
                ' reapplied either way.
                If mycheck.Equals(.chk医療_複数名訪問看護加算) Then
                    If .chk医療_複数名訪問看護加算.Checked Then
                        .cmb医療_複数名訪問_同行者区分.Enabled = True
                        If 202004 <= FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初) Then
                            .cmb複数名訪問看護加算_同一建物.Enabled = True
                            If .cmb複数名訪問看護加算_同一建物.SelectedIndex < 0 Then
                                .cmb複数名訪問看護加算_同一建物.SelectedIndex = 0
                            End If
                        End If
                    Else
                        .cmb医療_複数名訪問_同行者区分.SelectedIndex = -1
                        .cmb医療_複数名訪問_同行者区分.Enabled = False
                        .cmb複数名訪問看護加算_同一建物.SelectedIndex = -1
                        .cmb複数名訪問看護加算_同一建物.Enabled = False
                    End If

                    クライアントForm_SetEnble複数名訪問加算回数()  '詳細レイアウト

                End If

                If mycheck.Equals(.chk医療_延長時間加算) Then
                    If .chk医療_延長時間加算.Checked Then
                        .cmb医療_延長時間加算.Enabled = True
                    Else
                        .cmb医療_延長時間加算.SelectedIndex = -1
                        .cmb医療_延長時間加算.Enabled = False
                    End If
                End If

                ' Severe special management can be ticked only while special management is ticked.
                If mycheck.Equals(.chk医療_特別管理加算) Then
                    If .chk医療_特別管理加算.Checked Then
                        .chk医療_特別管理加算_重.Enabled = True
                    Else
                        .chk医療_特別管理加算_重.Checked = False
                        .chk医療_特別管理加算_重.Enabled = False
                    End If
                End If

                ' Unticking the discharge conference also clears its twice-a-month and special
                ' guidance boxes.
                If mycheck.Equals(.chk医療_退院時共同指導加算) Then
                    If .chk医療_退院時共同指導加算.Checked Then
                        .chk医療_退院時共同指導加算_月２回.Enabled = True
                        .chk医療_特別管理指導加算.Enabled = True
                    Else
                        .chk医療_退院時共同指導加算_月２回.Checked = False
                        .chk医療_退院時共同指導加算_月２回.Enabled = False
                        .chk医療_特別管理指導加算.Checked = False
                        .chk医療_特別管理指導加算.Enabled = False
                    End If
                End If

                If mycheck.Equals(.chk医療_難病複数回訪問加算) Then
                    If .chk医療_難病複数回訪問加算.Checked Then
                        If 202004 <= FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初) Then
                            .cmb難病等複数回訪問加算_同一建物.Enabled = True
                            If .cmb難病等複数回訪問加算_同一建物.SelectedIndex < 0 Then
                                .cmb難病等複数回訪問加算_同一建物.SelectedIndex = 0
                            End If
                        End If
                    Else
                        .cmb難病等複数回訪問加算_同一建物.SelectedIndex = -1
                        .cmb難病等複数回訪問加算_同一建物.Enabled = False
                    End If
                End If

                If mycheck.Equals(.chk精神科複数回訪問加算) Then
                    If .chk精神科複数回訪問加算.Checked Then
                        If 202004 <= FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初) Then
                            .cmb精神科複数回訪問加算_同一建物.Enabled = True
                            If .cmb精神科複数回訪問加算_同一建物.SelectedIndex < 0 Then
                                .cmb精神科複数回訪問加算_同一建物.SelectedIndex = 0
                            End If
                        End If
                    Else
                        .cmb精神科複数回訪問加算_同一建物.SelectedIndex = -1
                        .cmb精神科複数回訪問加算_同一建物.Enabled = False
                    End If
                End If

            End With
        End If

        ' Standalone radios first redo the area-wide enable rule; when one is unticked its fixed
        ' times are cleared from the schedule and the medical data.
        If TypeOf sender Is RadioButton Then
            Dim radio As RadioButton = CType(sender, RadioButton)
            With Me.クライアントForm
                ' 情報提供療養費/ターミナルケア療養費は普段から、他のradioと共に選択される場合があり、
                ' 実質初期値なので一番最初に書く
                If radio.Equals(.radio医療_情報提供療養費) OrElse _
                radio.Equals(.radio医療_ターミナルケア療養費) OrElse _
                radio.Equals(.radio退院支援指導加算) OrElse _
                radio.Equals(.radio緊急訪問看護加算) OrElse _
                radio.Equals(.radio緊急訪問看護加算_精神科) OrElse _
                radio.Equals(.radio管理療養費_特例) Then
                    ' The information-provision radio is always passed here, whichever radio
                    ' raised the event, so the other controls follow that radio's state.
                    setEnableターミナルケアまたは情報提供関連(.radio医療_情報提供療養費)
                End If

                If radio.Equals(.radio医療_情報提供療養費) Then
                    .btn医療_死亡の状況.Enabled = Not radio.Checked '前回と同じ値にしないと、uncheckされない
                    If radio.Visible Then
                        If Not radio.Checked Then
                            ' Clearing both time pairs lets InvokeScreen2Data take times afresh
                            ' when the radio is unticked; a checked radio instead clears any
                            ' infant addition.
                            mData.スケジュールデータ.サービス開始_日時 = Nothing
                            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス開始日時 = Nothing
                            mData.スケジュールデータ.サービス終了_日時 = Nothing
                            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス終了日時 = Nothing
                        Else
                            If .chk医療_乳幼児加算.Checked Then s_SetDisableAll幼児乳幼児()
                        End If
                    End If
                End If

                If radio.Equals(.radio医療_ターミナルケア療養費) Then
                    .btn医療_情報提供.Enabled = Not radio.Checked '前回と同じ値にしないと、uncheckされない
                    If radio.Visible Then
                        If Not radio.Checked Then
                            mData.スケジュールデータ.サービス開始_日時 = Nothing
                            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス開始日時 = Nothing
                            mData.スケジュールデータ.サービス終了_日時 = Nothing
                            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス終了日時 = Nothing
                        Else
                            If .chk医療_乳幼児加算.Checked Then s_SetDisableAll幼児乳幼児()
                        End If
                    End If
                End If

                If radio.Equals(.radio退院支援指導加算) Or radio.Equals(.radio緊急訪問看護加算) Or _
                radio.Equals(.radio緊急訪問看護加算_精神科) Then

                    If radio.Visible Then
                        If Not radio.Checked Then
                            mData.スケジュールデータ.サービス開始_日時 = Nothing
                            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス開始日時 = Nothing
                            mData.スケジュールデータ.サービス終了_日時 = Nothing
                            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス終了日時 = Nothing
                        Else
                            If .chk医療_乳幼児加算.Checked Then s_SetDisableAll幼児乳幼児()
                        End If
                    End If
                End If

                If radio.Equals(.radio管理療養費_特例) Then
                    If radio.Visible Then
                        If Not radio.Checked Then
                            mData.スケジュールデータ.サービス開始_日時 = Nothing
                            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス開始日時 = Nothing
                            mData.スケジュールデータ.サービス終了_日時 = Nothing
                            CType(mData.スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール.サービス終了日時 = Nothing
                        End If
                    End If
                End If

                If radio.Equals(.radio緊急訪問看護加算) Then
                    .btn詳細_緊急訪問加算.Enabled = Not radio.Checked '前回と同じ値にしないと、uncheckされない
                End If
                If radio.Equals(.radio緊急訪問看護加算_精神科) Then
                    .btn詳細_緊急訪問加算_精神科.Enabled = Not radio.Checked '前回と同じ値にしないと、uncheckされない
                End If

                ' After the shared handling, the radio that was just checked reapplies the enable
                ' rule with itself as the argument.
                If radio.Equals(.radio医療_情報提供療養費) OrElse radio.Equals(.radio医療_ターミナルケア療養費) OrElse _
                radio.Equals(.radio退院支援指導加算) OrElse radio.Equals(.radio緊急訪問看護加算) OrElse _
                radio.Equals(.radio緊急訪問看護加算_精神科) OrElse radio.Equals(.radio管理療養費_特例) Then
                    If radio.Checked Then
                        ' 以下の項目にチェックが付けられたなら、
                        setEnableターミナルケアまたは情報提供関連(radio)
                    End If
                End If

            End With
        End If

        '他のkey値チェック
        Me.extractクライアントForm_Value_Changed_医療(sender, e)

        ' 設定値と、違う値を設定した時、それを知らせるアラート
        showAlert事業所体制加算と異なる値設定(sender)

        ' Runs last so that the data is written only after every enable rule, hook and alert has
        ' finished changing controls.
        InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' 訪問看護の不整合チェック
    ''' </summary>
    Protected Sub showAlert事業所体制加算と異なる値設定(ByVal sender As Object)

        ' Mismatch messages are not shown while saved values are being loaded.
        If Me.Is初期表示処理中 Then
            Exit Sub
        End If

        With CType(Me.クライアントForm, f吹き出し_03_医療訪問看護)

            ' Checkboxes compare with the office's emergency, special management and 24-hour
            ' settings; the 24-hour check treats any office value other than 2 as a mismatch.
            Select Case sender.GetType.Name
                Case GetType(CheckBox).Name
                    Dim cbx As CheckBox = CType(sender, CheckBox)
                    If cbx.Equals(.chk医療_緊急訪問看護加算) Then
                        If .chk医療_緊急訪問看護加算.Checked And Not Me.jisyaJigyosyo.has訪問看護_医療_緊急時訪問看護加算 Then
                            ShowMsg("事業所情報の「緊急訪問看護加算(" & Me.jisyaJigyosyo.詳細_訪問看護_医療_緊急時訪問看護加算 & ")」と異なる値を設定しました")
                        End If
                    End If
                    If cbx.Equals(.chk医療_特別管理加算) Then
                        If .chk医療_特別管理加算.Checked AndAlso Not Me.jisyaJigyosyo.has訪問看護_医療_特別管理加算 Then
                            ShowMsg("事業所情報の「特別管理加算(" & Me.jisyaJigyosyo.詳細_訪問看護_医療_特別管理加算 & ")」と異なる値を設定しました")
                        End If
                    End If
                    If cbx.Equals(.chk医療_特別管理加算_重) Then
                        If .chk医療_特別管理加算_重.Checked AndAlso Not Me.jisyaJigyosyo.has訪問看護_医療_特別管理加算 Then
                            ShowMsg("事業所情報の「特別管理加算(" & Me.jisyaJigyosyo.詳細_訪問看護_医療_特別管理加算 & ")」と異なる値を設定しました")
                        End If
                    End If
                    If cbx.Equals(.chk24時間対応体制加算) Then
                        If .chk24時間対応体制加算.Checked AndAlso Me.jisyaJigyosyo.詳細_訪問看護_医療_24時間_対応連絡_体制加算.ToInt <> 2 Then
                            ShowMsg("事業所情報の「24時間対応体制加算(" & Me.jisyaJigyosyo.詳細_訪問看護_医療_24時間_対応連絡_体制加算 & ")」と異なる値を設定しました")
                        End If
                    End If
                Case GetType(RadioButton).Name
                    Dim rdo As RadioButton = CType(sender, RadioButton)

                    If rdo.Equals(.radio緊急訪問看護加算) OrElse rdo.Equals(.radio緊急訪問看護加算_精神科) Then
                        ' Either emergency radio being checked is compared with the office's
                        ' emergency setting.
                        If (.radio緊急訪問看護加算.Checked Or .radio緊急訪問看護加算_精神科.Checked) And Not Me.jisyaJigyosyo.has訪問看護_医療_緊急時訪問看護加算 Then
                            ShowMsg("事業所情報の「緊急訪問看護加算(" & Me.jisyaJigyosyo.詳細_訪問看護_医療_緊急時訪問看護加算 & ")」と異なる値を設定しました")
                        End If
                    End If

            End Select

            '機能強化型設定
            Dim selected As String
            selected = ""
            ' An office with no function-strengthening value is treated as 1.なし, and the radio's
            ' Tag is compared with this text.
            If Me.selected事業所情報_機能強化型_区分 = "" Then
                selected = "1.なし"
            Else
                selected = selected事業所情報_機能強化型_区分
            End If
            Select Case True
                Case (sender Is .rb機能強化型_なし), (sender Is .rb機能強化型_1), _
                    (sender Is .rb機能強化型_2), (sender Is .rb機能強化型_3)
                    Dim rdo As RadioButton = CType(sender, RadioButton)
                    If rdo.Checked And CStr(rdo.Tag) <> selected Then
                        MsgBox(String.Format("事業所情報の「機能強化型：{0}」と異なる値を設定しました。", selected))
                    End If
            End Select

            Select Case True
                Case (sender Is .rb精神科重症患者支援管理連携加算_イ), _
                    (sender Is .rb精神科重症患者支援管理連携加算_ロ), (sender Is .rb精神科重症患者支援管理連携加算_なし)
                    Dim rdo As RadioButton = CType(sender, RadioButton)
                    If rdo.Checked Then
                        ' AndAlso binds tighter than OrElse, so this warns when the office lacks
                        ' the addition but イ or ロ is chosen, or when the office has it but なし is
                        ' chosen.
                        If Not Me.jisyaJigyosyo.has訪問看護_医療_精神科重症患者早期集中支援管理連携加算 AndAlso _
                        (sender Is .rb精神科重症患者支援管理連携加算_イ OrElse sender Is .rb精神科重症患者支援管理連携加算_ロ) OrElse _
                        Me.jisyaJigyosyo.has訪問看護_医療_精神科重症患者早期集中支援管理連携加算 AndAlso _
                        sender Is .rb精神科重症患者支援管理連携加算_なし Then
                            ShowMsg("事業所情報の「精神科重症患者支援管理連携加算(" & Me.jisyaJigyosyo.詳細_訪問看護_医療_精神科重症患者早期集中支援管理連携加算 & ")」と異なる値を設定しました")
                        End If
                    End If
            End Select

        End With

        ' The derived alerts run after the common ones, whatever the sender type.
        extractShowAlert事業所体制加算と異なる値設定(sender)
    End Sub

    ''' <summary>
    ''' Clears the infant addition and locks it.
    ''' </summary>
    Private Sub s_SetDisableAll幼児乳幼児()
        With クライアントForm
            .chk医療_乳幼児加算.Checked = (False)
            .chk医療_乳幼児加算.Enabled = (False)

        End With
    End Sub

    Private Sub クライアントForm_btn死亡の状況_ボタン_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Opens the death-details dialog prefilled from the schedule and the month record; on OK
        ' the values are written back and the screen data is rebuilt, and on Cancel nothing
        ' changes.
        Dim dlg As New dlg詳細_死亡の状況()
        Dim mH As c月間スケジュール13_訪問看護 = mData.スケジュールデータ
        With dlg
            .dターミナルケア_区分 = mH._医療_訪問看護スケジュール.ターミナルケア療養費_区分
            .d死亡の状況_場所 = m月単位情報.死亡の状況_場所
            .d死亡の状況_場所_その他 = m月単位情報.死亡の状況_場所_その他
            .d死亡の状況_年月日 = m月単位情報.死亡の状況_年月日
            ' An empty death date or time defaults to the start date or start time being entered.
            If FCLib.mAdo.isNullDate(.d死亡の状況_年月日) AndAlso Not FCLib.mAdo.isNullDate(_入力中_開始日付) Then
                .d死亡の状況_年月日 = _入力中_開始日付
            End If
            .d死亡の状況_時刻 = m月単位情報.死亡の状況_時刻
            If FCLib.mAdo.isNullDate(.d死亡の状況_時刻) AndAlso Not FCLib.mAdo.isNullDate(_入力中_開始時間) Then
                .d死亡の状況_時刻 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.時間HM(_入力中_開始時間))
            End If
        End With
        If dlg.ShowDialog(クライアントForm) = DialogResult.OK Then
            mH._医療_訪問看護スケジュール.ターミナルケア療養費_区分 = dlg.dターミナルケア_区分
            m月単位情報.死亡の状況_時刻 = dlg.d死亡の状況_時刻
            m月単位情報.死亡の状況_場所 = dlg.d死亡の状況_場所
            m月単位情報.死亡の状況_場所_その他 = dlg.d死亡の状況_場所_その他
            m月単位情報.死亡の状況_年月日 = dlg.d死亡の状況_年月日

            InvokeScreen2Data()
        End If
        dlg.Dispose()


    End Sub

    Private Sub クライアントForm_btn情報提供_ボタン_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Billing months from 202004 use the newer dialog, and earlier months the older one.
        If 202004 <= FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初) Then
            クライアントForm_情報提供_詳細ダイアログ表示_令和2年4月以降()
        Else
            クライアントForm_情報提供_詳細ダイアログ表示_令和2年3月以前()
        End If
    End Sub
    Private Sub クライアントForm_情報提供_詳細ダイアログ表示_令和2年3月以前()
        ' Older dialog: all destination and summary fields live in the month record, and only the
        ' destination kind is stored on the schedule.
        Dim dlg As New dlg詳細_情報提供()
        Dim mH As c月間スケジュール13_訪問看護 = mData.スケジュールデータ
        With dlg
            .d提供先区分 = mH._医療_訪問看護スケジュール.訪問看護情報提供療養費_区分
            .d情報提供先の市区町村の名称 = m月単位情報.情報提供先の市区町村の名称
            .d提供した情報の概要_市区町村 = m月単位情報.提供した情報の概要
            .d情報提供先の学校の名称 = m月単位情報.情報提供先の学校の名称
            .d提供した情報の概要_学校 = m月単位情報.提供した情報の概要_学校
            .d情報提供先の医療機関の名称 = m月単位情報.情報提供先の医療機関の名称
            .d提供した情報の概要_医療機関 = m月単位情報.提供した情報の概要_医療機関
        End With
        If dlg.ShowDialog(クライアントForm) = DialogResult.OK Then
            mH._医療_訪問看護スケジュール.訪問看護情報提供療養費_区分 = dlg.d提供先区分
            m月単位情報.情報提供先の市区町村の名称 = dlg.d情報提供先の市区町村の名称
            m月単位情報.提供した情報の概要 = dlg.d提供した情報の概要_市区町村
            m月単位情報.情報提供先の学校の名称 = dlg.d情報提供先の学校の名称
            m月単位情報.提供した情報の概要_学校 = dlg.d提供した情報の概要_学校
            m月単位情報.情報提供先の医療機関の名称 = dlg.d情報提供先の医療機関の名称
            m月単位情報.提供した情報の概要_医療機関 = dlg.d提供した情報の概要_医療機関

            InvokeScreen2Data()
        End If
        dlg.Dispose()
        dlg = Nothing
    End Sub
    Private Sub クライアントForm_情報提供_詳細ダイアログ表示_令和2年4月以降()
        ' Newer dialog: school destination and summary are kept on this schedule's medical data
        ' instead of the month record.
        Dim dlg As New dlg詳細_情報提供R02()
        Dim mH As c月間スケジュール13_訪問看護 = mData.スケジュールデータ
        With dlg
            .d提供先区分 = mH._医療_訪問看護スケジュール.訪問看護情報提供療養費_区分
            .d情報提供先の市区町村の名称 = m月単位情報.情報提供先の市区町村の名称
            .d提供した情報の概要_市区町村 = m月単位情報.提供した情報の概要
            .d情報提供先の医療機関の名称 = m月単位情報.情報提供先の医療機関の名称
            .d提供した情報の概要_医療機関 = m月単位情報.提供した情報の概要_医療機関
            .d情報提供先の学校の名称 = mH._医療_訪問看護スケジュール.情報提供療養費2_情報提供先の名称
            .d提供した情報の概要_学校 = mH._医療_訪問看護スケジュール.情報提供療養費2_提供した情報の概要
            ' Admission and transfer flags are stored as cVal._2該当() or an empty string, and read
            ' back through cVal.Is該当.
            .Is入園入学 = cVal.Is該当(m月単位情報.情報提供療養費2_入園入学)
            .Is転園転学 = cVal.Is該当(m月単位情報.情報提供療養費2_転園転学)
            ' A transfer count is passed only when it is above zero, so the dialog shows an empty
            ' field for zero.
            If 0 < m月単位情報.情報提供療養費2_転園転学回数 Then
                .転園転学回数 = m月単位情報.情報提供療養費2_転園転学回数.ToString()
            End If
            .前回算定年月日 = m月単位情報.情報提供療養費2_前回算定年月日
            .FK_利用者 = mData.医療_請求_利用者情報.FK_利用者
            .対象年月 = FCLib.fc.d日付関係.西暦YM_Int(mData.医療_請求_利用者情報.請求年月_月初)
        End With
        If dlg.ShowDialog(クライアントForm) = DialogResult.OK Then
            mH._医療_訪問看護スケジュール.訪問看護情報提供療養費_区分 = dlg.d提供先区分
            m月単位情報.情報提供先の市区町村の名称 = dlg.d情報提供先の市区町村の名称
            m月単位情報.提供した情報の概要 = dlg.d提供した情報の概要_市区町村
            m月単位情報.情報提供先の医療機関の名称 = dlg.d情報提供先の医療機関の名称
            m月単位情報.提供した情報の概要_医療機関 = dlg.d提供した情報の概要_医療機関
            mH._医療_訪問看護スケジュール.情報提供療養費2_情報提供先の名称 = dlg.d情報提供先の学校の名称
            mH._医療_訪問看護スケジュール.情報提供療養費2_提供した情報の概要 = dlg.d提供した情報の概要_学校
            If dlg.Is入園入学 Then
                m月単位情報.情報提供療養費2_入園入学 = cVal._2該当()
            Else
                m月単位情報.情報提供療養費2_入園入学 = ""
            End If
            If dlg.Is転園転学 Then
                m月単位情報.情報提供療養費2_転園転学 = cVal._2該当()
            Else
                m月単位情報.情報提供療養費2_転園転学 = ""
            End If
            m月単位情報.情報提供療養費2_前回算定年月日 = dlg.前回算定年月日
            m月単位情報.情報提供療養費2_転園転学回数 = dlg.転園転学回数.ToInt()

            InvokeScreen2Data()
        End If
        dlg.Dispose()
        dlg = Nothing
    End Sub
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The base handler runs first; the medical refresh is skipped while the screen is being
        ' written back, so time changes made by that pass do not loop.
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 Then
            Exit Sub
        Else
            ' The flag is set only for this pass, so the time-band auto-selection runs for time
            ' edits alone.
            mIs時間入力中 = True
            InvokeScreen2Data()
            mIs時間入力中 = False
        End If

    End Sub
    Public Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As Date, ByVal dayList() As Boolean)
        ' Mirrors the time handler: the base handler first, then one refresh under mIs日付クリック中
        ' unless a write-back is already running.
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If mIsScreen2Dataの処理中 Then
            Exit Sub
        Else
            mIs日付クリック中 = True
            InvokeScreen2Data()
            mIs日付クリック中 = False
        End If
    End Sub


    Private Sub クライアントForm_btn詳細_緊急時訪問加算_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Edits the emergency visit's latest date and location in the month record, which
        ' InvokeScreen2Data requires when an emergency radio is checked.
        Dim dlg As New dlg詳細_緊急訪問看護加算_特記事項
        With dlg
            .d特記事項８_同一緊急_直近の訪問日 = m月単位情報.特記事項８_同一緊急_直近の訪問日
            .d特記事項８_同一緊急_所在地及び名称 = m月単位情報.特記事項８_同一緊急_所在地及び名称
        End With
        If dlg.ShowDialog(Me.クライアントForm) = DialogResult.OK Then
            m月単位情報.特記事項８_同一緊急_直近の訪問日 = dlg.d特記事項８_同一緊急_直近の訪問日
            m月単位情報.特記事項８_同一緊急_所在地及び名称 = dlg.d特記事項８_同一緊急_所在地及び名称

            InvokeScreen2Data()
        End If
        dlg.Dispose()
    End Sub

#End Region

End Class
