' Drives the day-service rehabilitation schedule bubble. It builds an f吹き出し_16_通所リハ form, hands
' its controls to the base class through the overridden 画面_ properties, loads the chosen office's
' default settings, fills the controls from the saved schedule, and builds a new c月間スケジュール16_通所リハ
' from the current values. The constructor creates the form and registers handlers.
' クライアントForm_Myプログラム開始 then runs 初期表示処理, which clears mIsScreen2Dataの処理中. Until that flag clears,
' every handler returns early. After it clears, control changes warn when a value differs from the
' office settings, then call InvokeScreen2Data to push the screen into the data.
Imports FirstCareV5.FcExtensions
Imports FirstCareV5
Imports FCLib
Public Class c吹き出し_月間_16_通所リハ
    Inherits c吹き出し_画面_共通

    ''' <summary>
    ''' Created in the constructor and also installed as Run.クライアントForm. Every 画面_ property, handler
    ''' and record check reads controls from this instance.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_16_通所リハ
    ''' <summary>
    ''' Wraps the control list, the user's billing info and the schedule. Methods here cast its
    ''' スケジュールデータ to c月間スケジュール16_通所リハ, so it must hold that type.
    ''' </summary>
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Care level for each day of the month, filled for indexes 1 to 31 only. Createサービス種類別スケジュール
    ''' picks the entry for the service start day, so index 0 is never read.
    ''' </summary>
    Private m要介護度リスト(0 To 31) As String
    ''' <summary>
    ''' Resized to 0..31 in the constructor and left all False unless a provision-ticket day list is
    ''' passed. It is handed to MyBase.初期表示_共通.
    ''' </summary>
    Private m提供票日付リスト() As Boolean

    ''' <summary>
    ''' First day of the billing month, copied from the user info. The standalone rehab-management
    ''' mode uses it to find the month-end day.
    ''' </summary>
    Private m対象年月1日 As Date
    ''' <summary>
    ''' Set from the caller's is新規スケジュール. It gates the month-level defaults copied from existing
    ''' plans and the automatic 日常生活上の世話 check in service-provision mode.
    ''' </summary>
    Private mIs新規吹き出し As Boolean
    ''' <summary>
    ''' Keeps its empty default list unless the caller passes a non-Nothing list.
    ''' </summary>
    Private m月間スケジュール_リスト As New List(Of c月間DB_データ)

    ''' <summary>
    ''' Starts True so that control filling during construction and initial display raises no
    ''' warnings and no InvokeScreen2Data. 初期表示処理 sets it False, and changeControlStatusByリハマネ加算_単独
    ''' raises it briefly while it clears the time boxes.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True

    '事業所情報（デフォルト値）：当事業所が設定している値
    Private m施設区分_デフォルト値 As String
    ''' <summary>
    ''' Office opening times. A null date means the office set none, and then the time boxes are
    ''' left as they are when an office is chosen.
    ''' </summary>
    Private m開始時間_デフォルト値, m終了時間_デフォルト値 As Date
    ''' <summary>
    ''' Start and end of each of the three provision-time units. They label the unit radio buttons
    ''' and are copied into the time boxes when a unit button changes.
    ''' </summary>
    Private m単位1_提供時間_開始_デフォルト値, m単位1_提供時間_終了_デフォルト値 As Date
    Private m単位2_提供時間_開始_デフォルト値, m単位2_提供時間_終了_デフォルト値 As Date
    Private m単位3_提供時間_開始_デフォルト値, m単位3_提供時間_終了_デフォルト値 As Date
    ''' <summary>
    ''' Compared by its first character. "2" lets 日常生活上の世話 stay checked for spans of 480 minutes or
    ''' more.
    ''' </summary>
    Private m時間延長体制_デフォルト値 As String
    Private m減算区分_デフォルト値 As String

    'サービス提供体制(加算・減算)
    Private m入浴介助_デフォルト値 As String
    Private m栄養改善_デフォルト値 As String
    Private m認知症短期集中リハビリ_デフォルト値 As String
    Private m口腔機能_デフォルト値 As String
    Private mリハビリマネジメント加算_デフォルト値 As String
    Private m短期集中個別リハビリ加算_デフォルト値 As String
    Private m生活行為向上リハビリ加算_デフォルト値 As String
    Private m中重度者ケア体制加算_デフォルト値 As String
    Private m社会参加支援加算_デフォルト値 As String
    Private mリハ提供体制加算_デフォルト値 As String


    ''' <summary>
    ''' Indexed by day of month and filled ByRef by s_Check通所系_記録関連. A non-Nothing entry blocks some
    ''' calendar clicks for that day.
    ''' </summary>
    Private m記録_〆() As cデータ_サービス開始終了記録
    Private m記録_入浴介助加算() As cデータ_入浴記録
    ''' <summary>
    ''' True when records lock the dates. 初期表示処理 then disables the time boxes, Panel7 and 日常生活上の世話.
    ''' </summary>
    Private mIs記録による日付Disable As Boolean
    Private mIs記録による入浴介助加算Disable As Boolean
    Private m記録_機能訓練加算() As cデータ_機能訓練記録01_基本  'Ver4.1.0 対象機能訓練を追加
    Private mIs記録による機能訓練加算Disable As Boolean
    ''' <summary>
    ''' True when a provision-ticket day list was passed. The calendar then stays disabled even when
    ''' standalone rehab-management mode is off.
    ''' </summary>
    Private mIs提供票による日付Disable As Boolean

    Sub New(ByRef iスケジュールデータ As c月間スケジュール16_通所リハ _
            , ByRef riyosyaInf As c請求_利用者情報 _
            , ByRef i提供票_日付リスト() As Boolean _
            , ByVal i中山間地域利用者リスト As List(Of String) _
            , ByVal iスケジュール内全事業所リスト As List(Of String) _
            , is新規スケジュール As Boolean _
            , Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing _
            )

        '実績一覧からの呼出(月間に切り替え時)でも月間データを取得してフォームに渡せるように変数に突っ込み
        If i月間スケジュール_リスト IsNot Nothing Then
            m月間スケジュール_リスト = i月間スケジュール_リスト
        End If
        ' The first two characters of the service type code select which kind of office the office
        ' list offers.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_16_通所リハ
        ' The previous Run.クライアントForm is saved before this form replaces it.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        ' Handlers are attached right after the form exists. They fire only after 初期表示処理 clears
        ' mIsScreen2Dataの処理中, because each one checks that flag first.
        Me.AddHandler_Sub()
        mData = New c吹き出し_データ_共通(MyBase.CreateControlList(), riyosyaInf, iスケジュールデータ, Nothing)
        mIs新規吹き出し = is新規スケジュール
        Dim i As Integer

        'V4.1.0 単独ではない：週間の場合、記録〆は毎日表示、日付変更 NG
        c吹き出し_月間_15_通所介護.s_Check通所系_記録関連(riyosyaInf, i提供票_日付リスト, iスケジュールデータ.intサービス種類, iスケジュールデータ.サービス開始_日時 _
                                                       , Me.m記録_〆 _
                                                       , Me.mIs記録による日付Disable _
                                                       , Me.m記録_入浴介助加算 _
                                                       , Me.mIs記録による入浴介助加算Disable _
                                                       , Me.m記録_機能訓練加算 _
                                                       , Me.mIs記録による機能訓練加算Disable _
                                                       , Me.クライアントForm.dateカレンダー)


        MyBase.チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        MyBase.チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト
        ' ReDim(31) gives indexes 0..31, so day d maps directly to index d.
        ReDim m提供票日付リスト(31)
        ' A provision-ticket list fixes the days. The calendar is locked and days 1..31 are
        ' copied, so the caller's array must reach index 31.
        If i提供票_日付リスト IsNot Nothing Then
            Me.クライアントForm.dateカレンダー.Enabled = False
            mIs提供票による日付Disable = True
            For i = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next i
        End If

        ' Copies the care level for each day so a schedule on day d can take level d.
        For i = 1 To 31
            m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next i

        ' Billing-month start from the user info, kept for the month-end calculation.
        m対象年月1日 = riyosyaInf.請求年月_月初
    End Sub
    'c吹き出し_画面_共通から継承
    Public Overrides ReadOnly Property 画面_base背景 As System.Windows.Forms.PictureBox
        Get
            ' The base class reaches the form's controls only through these overrides, so each
            ' property must return the matching control on クライアントForm.
            Return クライアントForm.base背景
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_picタイトル As System.Windows.Forms.PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル As System.Windows.Forms.Label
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
            ' This screen has no start-day or end-day panel, so both of these properties yield
            ' Nothing.
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl終了日 As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblMsg As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl単位数 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl単位数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl事業所名称 As System.Windows.Forms.Label

        Get
            Return クライアントForm.lbl事業所名称
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_OK_ボタン As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Cancel_ボタン As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_削除_ボタン As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_ツールチップ As System.Windows.Forms.ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_同一建物居住減算 As CheckBox
        Get
            Return クライアントForm.chk同一建物減算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算 As CheckBox
        Get
            Return クライアントForm.chk若年性認知症ケア加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio減算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_職員欠員 As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio減算_職員欠員
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_定員超過 As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio減算_定員超過
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし As RadioButton
        Get
            ' The service-provision add-on radios are numbered designer controls: なし is
            ' RadioButton395, Ⅰイ is 394, Ⅰロ is 393 and Ⅱ is RadioButton6.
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
            Return クライアントForm.RadioButton6
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_事業所提供地域 As System.Windows.Forms.Panel
        Get
            Return クライアントForm.Panel5
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_中山間地域利用者 As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.CheckBox4
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As System.Windows.Forms.RadioButton
        Get
            ' 処遇改善 なし to Ⅳ map to RadioButton1 to RadioButton5, and Ⅴ maps to rb処遇改善加算Ⅴ.
            Return クライアントForm.RadioButton1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton4
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton5
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ As RadioButton
        Get
            Return クライアントForm.rb処遇改善加算Ⅴ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅰ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅱ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算 As Panel
        Get
            Return クライアントForm.pnl特定処遇改善加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_通所_送迎減算_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio送迎減算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_通所_送迎減算_送迎 As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio送迎減算_送迎
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_通所_送迎減算_迎えのみ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio送迎減算_迎えのみ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_通所_送迎減算_送りのみ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio送迎減算_送りのみ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_栄養スクリーニング加算 As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk栄養スクリーニング加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_栄養スクリーニング前回算定年月 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl栄養スクリーニング前回算定年月
        End Get
    End Property
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            ' The weekday text for weekly data comes straight from the schedule data.
            Return CType(mData.スケジュールデータ, c月間スケジュール16_通所リハ)._週間データ用_曜日
        End Get
    End Property
    'c吹き出し_画面_共通から継承：ここまで
    'サービス種類別処理
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As DateTime, ByVal サービス終了日時 As DateTime, ByVal jjV2 As cCashJigyosyo) As c請求_基本
        Dim スケジュールデータ As c月間スケジュール16_通所リハ = Nothing
        Dim i要介護度 As String
        ' Builds a new schedule for the given start and end. Add-on flags are copied from the
        ' current schedule data, while the 加算_ values come from inherited members.
        With CType(mData.スケジュールデータ, c月間スケジュール16_通所リハ)
            ' The day number of the start date picks the care level. For example, a service
            ' starting on the 15th uses m要介護度リスト(15).
            i要介護度 = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))
            スケジュールデータ = New c月間スケジュール16_通所リハ(.サービス種類.ToInt, True, .更新キー, jjV2 _
                                  , mData.請求_利用者情報.公費リスト _
                                  , サービス開始日時 _
                                  , サービス終了日時 _
                                  , i要介護度 _
                                  , ._s有無_日常生活上の世話 _
                                  , ._s有無_入浴介助 _
                                  , ._sリハビリマネジメント加算 _
                                  , ._s有無_短期集中個別リハビリ加算 _
                                  , ._s有無_栄養改善 _
                                  , ._s有無_口腔機能向上 _
                                  , .対象_XX_減算指定 _
                                  , ._s退院日 _
                                  , ._s認知症短期集中リハビリ加算 _
                                  , ._s有無_理学療法士体制強化 _
                                  , .対象_XX_サービス提供体制強化 _
                                  , .Is中山間地域_利用者加算 _
                                  , .Is若年性認知症利用者受入加算 _
                                  , ._s有無_重度療養管理加算 _
                                  , 加算_通所_送迎減算 _
                                  , 加算_介護職員処遇改善加算 _
                                  , ._s摘要_重度療養加算_利用者の状態 _
                                  , ._s生活行為向上リハ加算 _
                                  , ._s有無_生活行為向上リハ減算 _
                                  , ._s有無_中重度者ケア体制加算 _
                                  , ._s有無_社会参加支援加算 _
                                  , 加算_同一建物居住減算 _
                                  , 加算_栄養スクリーニング加算 _
                                  , ._s有無_リハ提供体制加算 _
                                  , ._sVISIT登録番号 _
                                  , 加算_介護職員等特定処遇改善加算 _
                            )
        End With
        ' Returns the newly built object. The current schedule data is only read.
        Return スケジュールデータ
    End Function
    'フォーム・オープン

    '***************************************************************************************************
    Public Overrides Sub クライアントForm_Myプログラム開始()
        '画面コントロールの初期化
        With クライアントForm
            ' The combo must be filled before 初期表示処理, because s_selCmb利用者の状態 selects from these
            ' items.
            For Each d As cComboData In cV4_請求_基本.f_make重度療養管理加算_摘要()
                .ComboBox1.Items.Add(d)
            Next
            .ComboBox1.DropDownWidth = 400

            ' Puts starting values into the controls before any schedule values are shown.
            Me.InitContorols() 'スケジュールデータがないため初期値にてコントロールに設定


            ' A weekly bubble gets weekly-specific setup; a monthly one shows the calendar.
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                Me.InitControls_週間()
            Else
                .dateカレンダー.Visible = True
            End If

        End With
        初期表示処理()
    End Sub

    ''' <summary>
    ''' Drops the form reference; methods that use クライアントForm cannot run after this.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function
    ''' <summary>
    ''' Fails when the improvement add-on value is not set or when the specific-improvement add-on
    ''' requirements fail. isNew plays no part.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        If is介護職員処遇改善加算_算定値_未設定() Then
            Return False
        End If

        If is介護職員等特定処遇改善加算_算定要件NG() Then
            Return False
        End If


        Return True
    End Function

    ''' <summary>
    ''' Runs every office check rather than stopping at the first, so errItems collects all
    ''' mismatches. A check fails when the office setting starts with "1" and the matching control
    ''' is selected.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        _Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")
        '----------------------------------------------------------------------------------

        errItems = New List(Of String)
        Dim isOK As Boolean = True
        Dim msg As String = "減算指定"

        ' Only the rehab provision check below reads the schedule's service type through this With
        ' block.
        With CType(mData.スケジュールデータ, c月間スケジュール16_通所リハ)
            Dim jjV2 As cCashJigyosyo = iキャッシュ_データ

            '入浴介助加算
            If "1" = Mid(jjV2.詳細_通所リハ_入浴介助, 1, 1) Then
                If クライアントForm.chk入浴介助加算.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("入浴介助体制", "なし"))
                    isOK = False
                End If
            End If

            'リハビリ
            If "1" = Mid(jjV2.詳細_通所リハ_リハビリマネジメント加算, 1, 1) Then
                If クライアントForm.radioリハマネ_なし.Checked = False Then
                    errItems.Add(Edit事業所プロパティMsg("リハビリマネジメント加算", "なし"))
                    isOK = False
                End If
            End If
            '認知症短期集中リハビリ加算
            If "1" = Mid(jjV2.詳細_通所リハ_認知症短期集中リハビリテーション加算, 1, 1) Then
                If クライアントForm.radio認知症短期集中リハビリ加算_加算Ⅰ.Checked OrElse クライアントForm.radio認知症短期集中リハビリ加算_加算Ⅱ.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("認知症短期集中リハビリ加算", "なし"))
                    isOK = False
                End If
            End If
            '短期集中個別リハビリ
            If "1" = Mid(jjV2.詳細_通所リハ_短期集中個別リハビリ実施加算, 1, 1) Then
                If クライアントForm.chk短期集中個別リハビリ実施加算.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("短期集中個別リハビリ実施加算", "なし"))
                    isOK = False
                End If
            End If
            '栄養改善加算
            If "1" = Mid(jjV2.詳細_通所リハ_栄養マネジメント体制, 1, 1) Then
                If クライアントForm.chk栄養改善加算.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("栄養改善体制", "なし"))
                    isOK = False
                End If
            End If
            '口腔機能向上
            If "1" = Mid(jjV2.詳細_通所リハ_口腔機能, 1, 1) Then
                If クライアントForm.chk口腔機能向上加算.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("口腔機能向上体制", "なし"))
                    isOK = False
                End If
            End If
            '生活リハビリ実施加算
            If "1" = Mid(jjV2.詳細_通所リハ_生活行為向上リハビリ実施加算, 1, 1) Then
                If クライアントForm.radio生活リハビリ_3月以内.Checked OrElse クライアントForm.radio生活リハビリ_6月以内.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("生活リハビリ実施加算", "なし"))
                    isOK = False
                End If
            End If
            '中重度者ケア体制加算
            If "1" = Mid(jjV2.詳細_通所リハ_中重度者ケア体制加算, 1, 1) Then
                If クライアントForm.chk中重度者ケア体制加算.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("中重度者ケア体制加算", "なし"))
                    isOK = False
                End If
            End If
            '社会参加支援加算
            If "1" = Mid(jjV2.詳細_通所リハ_社会参加支援加算, 1, 1) Then
                If クライアントForm.chk社会参加支援加算.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("社会参加支援加算", "なし"))
                    isOK = False
                End If
            End If
            'リハビリテーション体制加算
            If "1" = Mid(jjV2.f_Get事象優先_事業所体制_通所リハ_リハ提供体制加算(.intサービス種類), 1, 1) Then
                If クライアントForm.chkリハビリテーション提供体制加算.Checked Then
                    errItems.Add(Edit事業所プロパティMsg("リハビリテーション提供体制加算", "なし"))
                    isOK = False
                End If
            End If
        End With

        Return isOK
    End Function

    '*****************************************************************************************
    'スケジュールデータの読込：画面への表示
    'すでに登録されているスケジュールを開く処理 1
    Public Sub 初期表示処理()
        ' Loads the saved schedule into the controls. Because mIsScreen2Dataの処理中 is still True,
        ' handlers ignore the programmatic changes until the flag is cleared below.
        With クライアントForm
            ' Cleared first so it stays blank when no office is set.
            .lbl施設等の区分.Text = ""

            Dim スケジュールデータ As c月間スケジュール16_通所リハ = CType(mData.スケジュールデータ, c月間スケジュール16_通所リハ)
            ' With an office key, the office-select routine refreshes defaults and the unit
            ' buttons, then exits early because the flag is still True. The facility class label
            ' is then set here.
            If "" <> スケジュールデータ.FK_事業所 Then
                Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(スケジュールデータ.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
                Me.s_set事業所情報デフォルト値(jjV2)
                .lbl施設等の区分.Text = Me.m施設区分_デフォルト値

            Else
                ' Without an office, all three unit buttons are set up with no times and no
                ' schedule times, after first being unchecked.
                Set単位別提供時間(.radio単位1_提供時間, .radio単位2_提供時間, .radio単位3_提供時間, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, スケジュールデータ.intサービス種類, "", "")
            End If


            ' Each saved value is shown through a cVal helper that checks a box or picks a radio
            ' from the stored string.
            cVal.ToCheckBox_あり(.chk日常生活上の世話, スケジュールデータ._s有無_日常生活上の世話)
            cVal.ToCheckBox_あり(.chk入浴介助加算, スケジュールデータ._s有無_入浴介助)
            cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_Ⅵ_Ⅶ(.radioリハマネ_なし, .radioリハマネ_加算Ⅰ, .radioリハマネ_加算Ⅱ_6月以内, .radioリハマネ_加算Ⅱ_6月超, .radioリハマネ_加算Ⅲ_6月以内, .radioリハマネ_加算Ⅲ_6月超, .radioリハマネ_加算Ⅳ_6月以内, .radioリハマネ_加算Ⅳ_6月超, スケジュールデータ._sリハビリマネジメント加算)

            cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radio認知症短期集中リハビリ加算_なし, .radio認知症短期集中リハビリ加算_加算Ⅰ, .radio認知症短期集中リハビリ加算_加算Ⅱ, スケジュールデータ._s認知症短期集中リハビリ加算)

            cVal.ToCheckBox_あり(.Chk重度療養管理加算, スケジュールデータ._s有無_重度療養管理加算)
            s_selCmb利用者の状態(スケジュールデータ._s摘要_重度療養加算_利用者の状態)

            cVal.ToCheckBox_あり(.chk短期集中個別リハビリ実施加算, スケジュールデータ._s有無_短期集中個別リハビリ加算)
            ' The discharge date is copied only when the stored date is not null, so an empty
            ' value leaves the control as initialised.
            If mAdo.isNullDate(スケジュールデータ._s退院日) = False Then
                .date退院日._My日付 = スケジュールデータ._s退院日
            End If

            cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radio生活リハビリ_なし, .radio生活リハビリ_3月以内, .radio生活リハビリ_6月以内, スケジュールデータ._s生活行為向上リハ加算)
            cVal.ToCheckBox_あり(.chk生活リハビリ継続減算, スケジュールデータ._s有無_生活行為向上リハ減算)
            cVal.ToCheckBox_あり(.chk中重度者ケア体制加算, スケジュールデータ._s有無_中重度者ケア体制加算)
            cVal.ToCheckBox_あり(.chk社会参加支援加算, スケジュールデータ._s有無_社会参加支援加算)
            cVal.ToCheckBox_あり(.chk栄養改善加算, スケジュールデータ._s有無_栄養改善)
            cVal.ToCheckBox_あり(.chk口腔機能向上加算, スケジュールデータ._s有無_口腔機能向上)
            cVal.ToCheckBox_あり(.chk療法士体制強化, スケジュールデータ._s有無_理学療法士体制強化)
            cVal.ToCheckBox_あり(.chkリハビリテーション提供体制加算, スケジュールデータ._s有無_リハ提供体制加算)

            ' For a new bubble, this can overwrite the rehab-management, life-activity and
            ' dementia radios just set, using the first matching existing plan.
            Me.s_set新規吹き出し_月単位情報_デフォルト値()
            MyBase.初期表示_共通(m提供票日付リスト)

            ' Both standalone boxes are cleared, then at most one is set from the saved
            ' rehab-management text. For example, text containing "：単独Ⅱ" checks chkリハマネ加算単独;
            ' ElseIf means Ⅱ wins if both appear.
            .chkリハマネ加算単独.Checked = False
            .chkリハマネ加算単独Ⅲ.Checked = False

            If スケジュールデータ._sリハビリマネジメント加算.Contains("：単独Ⅱ") Then
                .chkリハマネ加算単独.Checked = True
            ElseIf スケジュールデータ._sリハビリマネジメント加算.Contains("：単独Ⅲ") Then
                .chkリハマネ加算単独Ⅲ.Checked = True
            End If
            ' Applies the enable and disable rules for the standalone choice. In standalone mode
            ' this also resets calendar days and clears the times.
            Me.changeControlStatusByリハマネ加算_単独()

            .txtVISIT_ID.Text = スケジュールデータ._sVISIT登録番号

            ' From here on, handlers react to changes. Invoking right after pushes the loaded
            ' screen into the data once.
            mIsScreen2Dataの処理中 = False


            Me.InvokeScreen2Data()

            ' Only a new bubble in service-provision mode recomputes 日常生活上の世話 from the displayed
            ' times.
            If fc.Isサービス提供モード Then
                If mIs新規吹き出し Then
                    Me.check日常生活上の世話()
                End If
            End If


            ' In VB, `A = B = False` assigns the comparison, so each control is enabled only when
            ' its record-lock flag is False.
            .chk入浴介助加算.Enabled = mIs記録による入浴介助加算Disable = False
            .time開始時間.Enabled = mIs記録による日付Disable = False
            .time終了時間.Enabled = mIs記録による日付Disable = False
            .Panel7.Enabled = mIs記録による日付Disable = False
            .chk日常生活上の世話.Enabled = mIs記録による日付Disable = False


        End With

        ' Refreshes the office list after everything has been displayed.
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    '***************************************************************************************************
    'スケジュールデータ：画面コントロールへの表示

    Private Sub クライアントForm_単位別サービス提供時間Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the default start and end times of the unit whose button raised CheckedChanged
        ' into the time boxes as hour:minute text. The default times come from s_set事業所情報デフォルト値.
        With クライアントForm
            If sender.Equals(.radio単位1_提供時間) Then
                .time開始時間.Text = fc.d日付関係.時間HM(Me.m単位1_提供時間_開始_デフォルト値)
                .time終了時間.Text = fc.d日付関係.時間HM(Me.m単位1_提供時間_終了_デフォルト値)
            End If
            If sender.Equals(.radio単位2_提供時間) Then
                .time開始時間.Text = fc.d日付関係.時間HM(Me.m単位2_提供時間_開始_デフォルト値)
                .time終了時間.Text = fc.d日付関係.時間HM(Me.m単位2_提供時間_終了_デフォルト値)
            End If
            If sender.Equals(.radio単位3_提供時間) Then
                .time開始時間.Text = fc.d日付関係.時間HM(Me.m単位3_提供時間_開始_デフォルト値)
                .time終了時間.Text = fc.d日付関係.時間HM(Me.m単位3_提供時間_終了_デフォルト値)
            End If
        End With
    End Sub

    'ユーザーによる事業所の選択 1
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        ' Reloads the office defaults and rebuilds the unit buttons against the schedule's current
        ' start and end times. This always runs, even during initial display.
        Dim スケジュールデータ As c月間スケジュール16_通所リハ = CType(mData.スケジュールデータ, c月間スケジュール16_通所リハ)
        Me.s_set事業所情報デフォルト値(jjV2)
        Set単位別提供時間(クライアントForm.radio単位1_提供時間, クライアントForm.radio単位2_提供時間, クライアントForm.radio単位3_提供時間 _
                       , m単位1_提供時間_開始_デフォルト値 _
                       , m単位1_提供時間_終了_デフォルト値 _
                       , m単位2_提供時間_開始_デフォルト値 _
                       , m単位2_提供時間_終了_デフォルト値 _
                       , m単位3_提供時間_開始_デフォルト値 _
                       , m単位3_提供時間_終了_デフォルト値 _
                       , スケジュールデータ.intサービス種類 _
                       , fc.d日付関係.時間HM(スケジュールデータ.サービス開始_日時) _
                       , fc.d日付関係.時間HM(スケジュールデータ.サービス終了_日時) _
                       )

        ' During initial display the routine stops here, so saved checkbox values are not replaced
        ' by office defaults.
        If mIsScreen2Dataの処理中 = True Then
            Exit Sub
        End If

        With クライアントForm
            ' The facility class shown depends on the billing month passed in.
            .lbl施設等の区分.Text = jjV2.詳細_通所リハ_施設区分(mData.請求_利用者情報.請求年月_月初)

            'V4.3.1.000：月変更の場合、自社事業所でないことがある
            ' 自社 かつ サービス提供モード: 最後に登録された時刻 にて 他事業所とともにデフォルト値設定
            ' 自社 or 他事業所 : デフォルト値設定
            'V5.0.0.000：複数の自社
            Dim k吹き出し_設定時刻 As DateTime
            Dim is月初設定 As Boolean
            ' When the service type has an own office and the chosen office is that one, the
            ' reference time is the schedule start. For a weekly bubble, or a null start or end,
            ' it becomes the first day of the billing month instead.
            If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(スケジュールデータ.サービス種類.ToInt) Then
                If jjV2.PK_サービス事業者 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(スケジュールデータ.サービス種類.ToInt) Then
                    k吹き出し_設定時刻 = スケジュールデータ.サービス開始_日時
                    is月初設定 = False
                    If データ_週間or月間 = en.吹き出し_週間or月間.週間 OrElse mAdo.isNull_YMD_WeekYMD(スケジュールデータ.サービス開始_日時) OrElse mAdo.isNull_YMD_WeekYMD(スケジュールデータ.サービス終了_日時) Then
                        is月初設定 = True
                        k吹き出し_設定時刻 = Me.mData.請求_利用者情報.請求年月_月初
                    End If
                End If
            End If

            If mIsScreen2Dataの処理中 = True Then
                Exit Sub
            End If

            ' Re-evaluates 日常生活上の世話 against the times before the add-on defaults are applied.
            Call Me.check日常生活上の世話()

            ' Whether the chosen office counts as one of the user's own for this service type.
            Dim b自社 As Boolean = mCashManager.mJisyaJoho.Is自社_サービス提供事業所(スケジュールデータ.intサービス種類, jjV2.PK_サービス事業者)
            ' An add-on starts checked only when the office value is 2. In service-provision mode
            ' or for an own office, the initial-value setting must also be 2. For example, office
            ' 2 and own office with initial value 1 gives unchecked.
            Dim b入浴 As Boolean = (2 = m入浴介助_デフォルト値.ToInt)
            If b入浴 Then
                If fc.Isサービス提供モード OrElse b自社 Then
                    b入浴 = (2 = mCashManager.m初期値情報.val対象_16_入浴介助加算.ToInt)
                End If
            End If
            Dim b栄養 As Boolean = (2 = m栄養改善_デフォルト値.ToInt)
            If b栄養 Then
                If fc.Isサービス提供モード OrElse b自社 Then
                    b栄養 = (2 = mCashManager.m初期値情報.val対象_16_栄養改善加算.ToInt)
                End If
            End If
            Dim b口腔 As Boolean = (2 = m口腔機能_デフォルト値.ToInt)
            If b口腔 Then
                If fc.Isサービス提供モード OrElse b自社 Then
                    b口腔 = (2 = mCashManager.m初期値情報.val対象_16_口腔機能向上.ToInt)
                End If
            End If
            ' For dementia rehab and young-onset acceptance, an outside office in schedule mode
            ' always starts unchecked, even when the office value is 2.
            Dim b認知症短期集中リハ As Boolean = (2 = m認知症短期集中リハビリ_デフォルト値.ToInt)
            If b認知症短期集中リハ Then
                If fc.Isサービス提供モード OrElse b自社 Then
                    b認知症短期集中リハ = (2 = mCashManager.m初期値情報.val対象_16_認知症短期集中リハビリ加算.ToInt)
                Else
                    b認知症短期集中リハ = False
                End If
            End If
            Dim b若年性 As Boolean = (2 = jjV2.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(スケジュールデータ.intサービス種類, 0, True).ToInt)
            If b若年性 Then
                If fc.Isサービス提供モード OrElse b自社 Then
                    b若年性 = mCashManager.m初期値情報.val対象_16_若年性認知症利用者受入加算
                Else
                    b若年性 = False
                End If
            End If

            .chk入浴介助加算.Checked = b入浴
            ' Dementia short-term rehab always returns to なし when an office is chosen.
            .radio認知症短期集中リハビリ加算_なし.Checked = True
            .chk栄養改善加算.Checked = b栄養
            .chk口腔機能向上加算.Checked = b口腔
            .chk若年性認知症ケア加算.Checked = b若年性

            '開始終了時刻
            If mAdo.isNullDate(Me.m開始時間_デフォルト値) = False Then
                .time開始時間.Text = fc.d日付関係.時間HM(m開始時間_デフォルト値)
            End If
            If mAdo.isNullDate(Me.m終了時間_デフォルト値) = False Then
                .time終了時間.Text = fc.d日付関係.時間HM(m終了時間_デフォルト値)
            End If

            ' These three add-ons follow the office setting directly, without the initial-value
            ' setting.
            cVal.ToCheckBox_あり(.chk中重度者ケア体制加算, m中重度者ケア体制加算_デフォルト値)
            cVal.ToCheckBox_あり(.chk社会参加支援加算, m社会参加支援加算_デフォルト値)
            cVal.ToCheckBox_あり(.chkリハビリテーション提供体制加算, mリハ提供体制加算_デフォルト値)


            ' Applies month-level values from existing plans, which for a new bubble can override
            ' the defaults above.
            Call Me.s_set新規吹き出し_月単位情報_デフォルト値()
        End With

    End Sub


    ''' <summary>
    ''' Also writes the office key into the schedule data, so later checks like `"" &lt;&gt; FK_事業所`
    ''' see an office as chosen.
    ''' </summary>
    Private Sub s_set事業所情報デフォルト値(ByVal jjv2 As cCashJigyosyo)
        With CType(mData.スケジュールデータ, c月間スケジュール16_通所リハ)
            .FK_事業所 = jjv2.PK_サービス事業者

            Dim iサービス種類 As Integer = .intサービス種類
            ' Most lookups below take the service type and the billing year-month as an integer,
            ' so defaults follow the settings in force for the billing month.
            Dim i請求年月 As Integer = d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初)

            m施設区分_デフォルト値 = jjv2.f_Get事象優先_事業所体制_施設区分(iサービス種類, i請求年月, Nothing)
            m開始時間_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_開始時間(iサービス種類, i請求年月)
            m終了時間_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_終了時間(iサービス種類, i請求年月)
            m単位1_提供時間_開始_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_単位1_開始時間(iサービス種類, i請求年月)
            m単位1_提供時間_終了_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_単位1_終了時間(iサービス種類, i請求年月)
            m単位2_提供時間_開始_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_単位2_開始時間(iサービス種類, i請求年月)
            m単位2_提供時間_終了_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_単位2_終了時間(iサービス種類, i請求年月)
            m単位3_提供時間_開始_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_単位3_開始時間(iサービス種類, i請求年月)
            m単位3_提供時間_終了_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_単位3_終了時間(iサービス種類, i請求年月)
            m時間延長体制_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_時間延長体制(iサービス種類, i請求年月)
            m減算区分_デフォルト値 = jjv2.f_Get事象優先_事業所体制_職員欠員(iサービス種類, i請求年月)

            m入浴介助_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_入浴介助体制(iサービス種類, i請求年月, False)
            m栄養改善_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_栄養改善体制(iサービス種類, i請求年月, False)
            m口腔機能_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_口腔機能改善体制(iサービス種類, i請求年月, False)
            m認知症短期集中リハビリ_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所リハ_認知症短期集中リハビリテーション加算(iサービス種類, i請求年月, False)
            mリハビリマネジメント加算_デフォルト値 = jjv2.f_Get事象優先_事業所体制_リハ系_リハビリマネジメント加算(iサービス種類, i請求年月)
            m短期集中個別リハビリ加算_デフォルト値 = jjv2.f_Get事象優先_事業所体制_リハ系_短期集中個別リハビリ実施加算(iサービス種類, i請求年月)
            m生活行為向上リハビリ加算_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所リハ_生活行為向上リハビリ実施加算(iサービス種類, i請求年月)
            m中重度者ケア体制加算_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(iサービス種類, i請求年月, True)
            m社会参加支援加算_デフォルト値 = jjv2.f_Get事象優先_事業所体制_リハ系_社会参加支援加算(iサービス種類, i請求年月)
            ' This lookup takes only the service type, with no month.
            mリハ提供体制加算_デフォルト値 = jjv2.f_Get事象優先_事業所体制_通所リハ_リハ提供体制加算(iサービス種類)

        End With

    End Sub

    ''' <summary>
    ''' Only for a new bubble. It copies the rehab-management, life-activity and
    ''' continuation-reduction values from the first plan with the same service type and office,
    ''' then stops. If no plan matches, the controls keep their values.
    ''' </summary>
    Private Sub s_set新規吹き出し_月単位情報_デフォルト値()


        Dim スケジュールデータ As c月間スケジュール16_通所リハ = CType(mData.スケジュールデータ, c月間スケジュール16_通所リハ)
        With クライアントForm

            If mIs新規吹き出し Then '新規吹き出し時は月初の値を取得

                If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then

                    ' Weekly bubbles take the values from the user's weekly plans.
                    For Each w週間 As c週間DB_データ In 請求_利用者情報.DB週間プラン_リスト
                        If w週間.Intサービス種類 <> スケジュールデータ.intサービス種類 OrElse Not (w週間.FK_サービス事業所 = スケジュールデータ.FK_事業所) Then
                            Continue For
                        End If
                        cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_Ⅵ_Ⅶ(.radioリハマネ_なし, .radioリハマネ_加算Ⅰ, .radioリハマネ_加算Ⅱ_6月以内, .radioリハマネ_加算Ⅱ_6月超, .radioリハマネ_加算Ⅲ_6月以内, .radioリハマネ_加算Ⅲ_6月超, .radioリハマネ_加算Ⅳ_6月以内, .radioリハマネ_加算Ⅳ_6月超, w週間.対象_16_リハビリマネジメント加算)
                        cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radio生活リハビリ_なし, .radio生活リハビリ_3月以内, .radio生活リハビリ_6月以内, w週間.対象_16_生活行為向上リハ加算)
                        cVal.ToCheckBox_あり(.chk生活リハビリ継続減算, w週間.対象_16_生活リハ後の継続減算)
                        ' Dementia short-term rehab is only raised to Ⅱ, when the plan's value
                        ' starts with "3". Otherwise the radio is left alone.
                        If "3" = Mid(w週間.対象_16_認知症短期集中リハ, 1, 1) Then
                            .radio認知症短期集中リハビリ加算_加算Ⅱ.Checked = True
                        End If


                        Exit For
                    Next
                ElseIf データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
                    ' Monthly bubbles take the values from the user's scheduled-or-actual monthly
                    ' records.
                    For Each mスケジュール As c月間DB_データ In 請求_利用者情報._p予定または実績_月間DBデータ_リスト
                        If mスケジュール.Intサービス種類 <> スケジュールデータ.intサービス種類 OrElse Not (mスケジュール.FK_サービス事業所 = スケジュールデータ.FK_事業所) Then 'V3.1 020 월 전환 시에 초기표시 조건 변경 추가
                            Continue For
                        End If
                        cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_Ⅵ_Ⅶ(.radioリハマネ_なし, .radioリハマネ_加算Ⅰ, .radioリハマネ_加算Ⅱ_6月以内, .radioリハマネ_加算Ⅱ_6月超, .radioリハマネ_加算Ⅲ_6月以内, .radioリハマネ_加算Ⅲ_6月超, .radioリハマネ_加算Ⅳ_6月以内, .radioリハマネ_加算Ⅳ_6月超, mスケジュール.対象_16_リハビリマネジメント加算)
                        cVal.ToRadioButton_なし_Ⅰ_Ⅱ(.radio生活リハビリ_なし, .radio生活リハビリ_3月以内, .radio生活リハビリ_6月以内, mスケジュール.対象_16_生活行為向上リハ加算)
                        cVal.ToCheckBox_あり(.chk生活リハビリ継続減算, mスケジュール.対象_16_生活リハ後の継続減算)
                        If "3" = Mid(mスケジュール.対象_16_認知症短期集中, 1, 1) Then
                            .radio認知症短期集中リハビリ加算_加算Ⅱ.Checked = True
                        End If
                        Exit For
                    Next
                End If

            End If

        End With
    End Sub


    ''' <summary>
    ''' Keeps 日常生活上の世話 checked only for long spans under an extension-capable office. Invalid time
    ''' text leaves the box untouched.
    ''' </summary>
    Private Sub check日常生活上の世話()
        With クライアントForm
            If DateJpModule.IsDate(.time開始時間.Text) AndAlso DateJpModule.IsDate(.time終了時間.Text) Then
                Dim serviceCodeIS延長 As Boolean = False
                ' Both times are placed on a fixed date so only the clock time counts.
                Dim start_date1 As DateTime = DateJp.CDate("2000/1/1 " & .time開始時間.Text)
                Dim end_date1 As DateTime = DateJp.CDate("2000/1/1 " & .time終了時間.Text)
                ' An end earlier than the start is taken as the next day. For example, 22:00 to
                ' 06:00 gives 480 minutes.
                If end_date1 < start_date1 Then
                    end_date1 = DateAdd(DateInterval.Day, 1, end_date1)
                End If
                Dim 分差 As Long = DateDiff(DateInterval.Minute, start_date1, end_date1)

                ' For service types that are not counted as "以上", one minute is taken off. So
                ' 09:00 to 17:00 gives 479, which is below the 480 threshold.
                If Not Ver4対応_サービスコード.Isサービス提供時間_以上(mData.スケジュールデータ.intサービス種類) Then
                    分差 = 分差 - 1
                End If

                ' Only an office whose extension setting starts with "2", with a span of 480
                ' minutes or more, checks the box and marks the span as extended.
                If "2" = Mid(m時間延長体制_デフォルト値, 1, 1) Then
                    If 480 <= 分差 Then
                        If .chk日常生活上の世話.Checked = False Then
                            .chk日常生活上の世話.Checked = True
                        End If
                        serviceCodeIS延長 = True
                    End If
                End If
                ' Any other case clears a checked box, so the user cannot keep it outside the
                ' extension condition.
                If .chk日常生活上の世話.Checked AndAlso serviceCodeIS延長 = False Then
                    .chk日常生活上の世話.Checked = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shared handler for most add-on controls. Each branch only warns, and the warnings show only
    ''' once an office is set. Every change ends by pushing the screen into the data.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If mIsScreen2Dataの処理中 Then
            Exit Sub
        End If

        With クライアントForm

            If sender.Equals(.chk日常生活上の世話) Then
                If .chk日常生活上の世話.Checked Then
                    ' Checking the box by hand under an office without "2" still gets a notice
                    ' when the span, counted by service type, reaches 480 minutes.
                    If "2" <> Mid(m時間延長体制_デフォルト値, 1, 1) Then
                        If DateJpModule.IsDate("2000/1/1 " & Me.画面_text開始時間.Text) AndAlso DateJpModule.IsDate("2000/1/1 " & Me.画面_text終了時間.Text) Then

                            Dim start_date1 As DateTime = DateJp.CDate("2000/1/1 " & Me.画面_text開始時間.Text)
                            Dim end_date1 As DateTime = DateJp.CDate("2000/1/1 " & Me.画面_text終了時間.Text)
                            If end_date1 < start_date1 Then
                                end_date1 = DateAdd(DateInterval.Day, 1, end_date1)
                            End If
                            Dim 分差 As Integer = Ver4対応_サービスコード.Get時間分数_未満か以上(mData.スケジュールデータ.intサービス種類, start_date1, end_date1)

                            If 480 <= 分差 Then
                                MsgBox("事業所情報の時間延長体制(" & m時間延長体制_デフォルト値 & ")で「延長」が指定されました。")
                            End If
                        End If
                    End If
                End If
            End If


            '単位別提供時間は設定時に処理する
            If sender.Equals(.chk入浴介助加算) Then
                ' Pattern used for most add-ons below: checking the box when the office value's
                ' first character is not "2" gives a notice, but the check is kept.
                If .chk入浴介助加算.Checked AndAlso "2" <> Mid(m入浴介助_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「入浴介助体制(" & m入浴介助_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

            If sender.Equals(.chk栄養改善加算) Then
                If .chk栄養改善加算.Checked AndAlso "2" <> Mid(m栄養改善_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「栄養改善体制(" & m栄養改善_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            If sender.Equals(.chk口腔機能向上加算) Then
                If .chk口腔機能向上加算.Checked AndAlso "2" <> Mid(m口腔機能_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「口腔機能向上体制(" & m口腔機能_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

            ' Rehab-management levels compare the first digit of the office value. Ⅰ warns when it
            ' is "1", Ⅱ when it is below 3, Ⅲ below 4 and Ⅳ below 5. For example, office "3"
            ' accepts Ⅱ silently but warns on Ⅲ.
            If sender.Equals(.radioリハマネ_加算Ⅰ) Then
                If .radioリハマネ_加算Ⅰ.Checked AndAlso "1" = Mid(mリハビリマネジメント加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「リハビリテーションマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            If sender.Equals(.radioリハマネ_加算Ⅱ_6月以内) Then
                If .radioリハマネ_加算Ⅱ_6月以内.Checked AndAlso 3 > Mid(mリハビリマネジメント加算_デフォルト値, 1, 1).ToInt Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「リハビリテーションマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            If sender.Equals(.radioリハマネ_加算Ⅱ_6月超) Then
                If .radioリハマネ_加算Ⅱ_6月超.Checked AndAlso 3 > Mid(mリハビリマネジメント加算_デフォルト値, 1, 1).ToInt Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「リハビリテーションマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            If sender.Equals(.radioリハマネ_加算Ⅲ_6月以内) Then
                If .radioリハマネ_加算Ⅲ_6月以内.Checked AndAlso 4 > Mid(mリハビリマネジメント加算_デフォルト値, 1, 1).ToInt Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「リハビリテーションマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            If sender.Equals(.radioリハマネ_加算Ⅲ_6月超) Then
                If .radioリハマネ_加算Ⅲ_6月超.Checked AndAlso 4 > Mid(mリハビリマネジメント加算_デフォルト値, 1, 1).ToInt Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「リハビリテーションマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            If sender.Equals(.radioリハマネ_加算Ⅳ_6月以内) Then
                If .radioリハマネ_加算Ⅳ_6月以内.Checked AndAlso 5 > Mid(mリハビリマネジメント加算_デフォルト値, 1, 1).ToInt Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「リハビリテーションマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            If sender.Equals(.radioリハマネ_加算Ⅳ_6月超) Then
                If .radioリハマネ_加算Ⅳ_6月超.Checked AndAlso 5 > Mid(mリハビリマネジメント加算_デフォルト値, 1, 1).ToInt Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「リハビリテーションマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

            ' Dementia short-term rehab Ⅰ expects office "2", and Ⅱ expects office "3".
            If sender.Equals(.radio認知症短期集中リハビリ加算_加算Ⅰ) Then
                If .radio認知症短期集中リハビリ加算_加算Ⅰ.Checked AndAlso "2" <> Mid(m認知症短期集中リハビリ_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「認知症短期集中リハビリ実施加算(" & m認知症短期集中リハビリ_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            If sender.Equals(.radio認知症短期集中リハビリ加算_加算Ⅱ) Then
                If .radio認知症短期集中リハビリ加算_加算Ⅱ.Checked AndAlso "3" <> Mid(m認知症短期集中リハビリ_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「認知症短期集中リハビリ実施加算(" & m認知症短期集中リハビリ_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            If sender.Equals(.chk短期集中個別リハビリ実施加算) Then
                If .chk短期集中個別リハビリ実施加算.Checked AndAlso "2" <> Mid(m短期集中個別リハビリ加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「短期集中個別リハビリ実施加算(" & m短期集中個別リハビリ加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

            If sender.Equals(.radio生活リハビリ_3月以内) Then
                If .radio生活リハビリ_3月以内.Checked Then
                    ' This check converts the whole office value, not its first character.
                    ' Life-activity rehab warns when that value is 1 or less.
                    If m生活行為向上リハビリ加算_デフォルト値.ToInt <= 1 Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「生活行為向上リハビリ実施加算(" & m生活行為向上リハビリ加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If
            If sender.Equals(.radio生活リハビリ_6月以内) Then
                If .radio生活リハビリ_6月以内.Checked Then
                    If m生活行為向上リハビリ加算_デフォルト値.ToInt <= 1 Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「生活行為向上リハビリ実施加算(" & m生活行為向上リハビリ加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If

            If sender.Equals(.chk中重度者ケア体制加算) Then
                If .chk中重度者ケア体制加算.Checked AndAlso "2" <> Mid(m中重度者ケア体制加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「中重度者ケア体制加算(" & m中重度者ケア体制加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            If sender.Equals(.chk社会参加支援加算) Then
                If .chk社会参加支援加算.Checked AndAlso "2" <> Mid(m社会参加支援加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「社会参加支援加算(" & m社会参加支援加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
            If sender.Equals(.chkリハビリテーション提供体制加算) Then
                If .chkリハビリテーション提供体制加算.Checked AndAlso "2" <> Mid(mリハ提供体制加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「リハビリテーション提供体制加算(" & mリハ提供体制加算_デフォルト値 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End With

        ' Every change, warned or not, is pushed into the schedule data.
        Me.InvokeScreen2Data()

        ' A discharge-date change skips the office-list refresh.
        If sender.Equals(クライアントForm.date退院日) Then
            Exit Sub
        End If

        m事業所リスト.RefreshJigyosyoList()
    End Sub


    ''' <summary>
    ''' Most add-on controls share クライアントForm_Value_Changed. Controls with no branch there, such as
    ''' young-onset, therapist staffing and the severity combo, only trigger InvokeScreen2Data and
    ''' the office-list refresh.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .chk日常生活上の世話.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radioリハマネ_なし.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radioリハマネ_加算Ⅰ.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radioリハマネ_加算Ⅱ_6月以内.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radioリハマネ_加算Ⅱ_6月超.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radioリハマネ_加算Ⅲ_6月以内.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radioリハマネ_加算Ⅲ_6月超.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radioリハマネ_加算Ⅳ_6月以内.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radioリハマネ_加算Ⅳ_6月超.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radio認知症短期集中リハビリ加算_なし.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radio認知症短期集中リハビリ加算_加算Ⅰ.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radio認知症短期集中リハビリ加算_加算Ⅱ.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .chk入浴介助加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .chk若年性認知症ケア加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .chk栄養改善加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .chk口腔機能向上加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .date退院日._MyTextChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .chk療法士体制強化.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            '■単位別提供時間=============================================
            AddHandler .radio単位1_提供時間.CheckedChanged, AddressOf Me.クライアントForm_単位別サービス提供時間Click
            AddHandler .radio単位2_提供時間.CheckedChanged, AddressOf Me.クライアントForm_単位別サービス提供時間Click
            AddHandler .radio単位3_提供時間.CheckedChanged, AddressOf Me.クライアントForm_単位別サービス提供時間Click
            '========================================================
            AddHandler .Chk重度療養管理加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .ComboBox1.SelectedIndexChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .chk短期集中個別リハビリ実施加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .chkリハビリテーション提供体制加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radio生活リハビリ_なし.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            AddHandler .radio生活リハビリ_3月以内.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .radio生活リハビリ_6月以内.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .chk生活リハビリ継続減算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .chk中重度者ケア体制加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed
            AddHandler .chk社会参加支援加算.CheckedChanged, AddressOf Me.クライアントForm_Value_Changed

            ' The standalone boxes go through their own handler, which re-applies enabling before
            ' the shared handler runs.
            AddHandler .chkリハマネ加算単独.CheckedChanged, AddressOf Me.クライアントForm_リハビリマネジメント加算_CheckChanged
            AddHandler .chkリハマネ加算単独Ⅲ.CheckedChanged, AddressOf Me.クライアントForm_リハビリマネジメント加算_CheckChanged

            AddHandler .txtVISIT_ID.TextChanged, AddressOf Me.クライアントForm_txtVISIT_ID_Changed 'Ver4.1.0

        End With

    End Sub

    Public Overrides Sub クライアントForm_XX_時間_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Runs the base handling first. After initial display it then pushes the data and
        ' recomputes 日常生活上の世話 from the new times.
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
            Me.check日常生活上の世話()
        End If
    End Sub


    Public Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As System.DateTime, ByVal dayList() As Boolean)

        ' The base applies the date click first; the data is pushed only after initial display.
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If mIsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
        End If
    End Sub


    Public Shared Sub Set単位別提供時間(ByVal radio単位1 As System.Windows.Forms.RadioButton, ByVal radio単位2 As System.Windows.Forms.RadioButton, ByVal radio単位3 As System.Windows.Forms.RadioButton, ByVal i単位1_開始時間 As Date, ByVal i単位1_終了時間 As Date, ByVal i単位2_開始時間 As Date, ByVal i単位2_終了時間 As Date, ByVal i単位3_開始時間 As Date, ByVal i単位3_終了時間 As Date, ByVal iサービス種類 As Integer, ByVal iスケジュール開始時間_HHMM As String, ByVal iスケジュール終了時間_HHMM As String)
        ' Integer overload that forwards the service type as text to the string overload.
        Set単位別提供時間(radio単位1, radio単位2, radio単位3, i単位1_開始時間, i単位1_終了時間, i単位2_開始時間, i単位2_終了時間, i単位3_開始時間, i単位3_終了時間, iサービス種類.ToString, iスケジュール開始時間_HHMM, iスケジュール終了時間_HHMM)

    End Sub

    Public Shared Sub Set単位別提供時間(ByVal radio単位1 As System.Windows.Forms.RadioButton, ByVal radio単位2 As System.Windows.Forms.RadioButton, ByVal radio単位3 As System.Windows.Forms.RadioButton, ByVal i単位1_開始時間 As Date, ByVal i単位1_終了時間 As Date, ByVal i単位2_開始時間 As Date, ByVal i単位2_終了時間 As Date, ByVal i単位3_開始時間 As Date, ByVal i単位3_終了時間 As Date, ByVal iサービス種類 As String, ByVal iスケジュール開始時間_HHMM As String, ByVal iスケジュール終了時間_HHMM As String)

        ' All three buttons are unchecked first, so only a unit whose times exactly match the
        ' schedule ends up checked.
        radio単位1.TabStop = False
        radio単位2.TabStop = False
        radio単位3.TabStop = False

        radio単位1.Checked = False
        radio単位2.Checked = False
        radio単位3.Checked = False

        ' Unit lengths in minutes for the labels. For example, 09:00 to 12:00 shows 180分.
        Dim d単位1 As Long = DateDiff(DateInterval.Minute, i単位1_開始時間, i単位1_終了時間)
        Dim d単位2 As Long = DateDiff(DateInterval.Minute, i単位2_開始時間, i単位2_終了時間)
        Dim d単位3 As Long = DateDiff(DateInterval.Minute, i単位3_開始時間, i単位3_終了時間)

        ' The suffix depends on whether the service type counts provision time as "以上" or "未満".
        Dim s単位名 As String = IIf(Ver4対応_サービスコード.Isサービス提供時間_以上(iサービス種類), "以上", "未満")


        ' A unit without a start time is disabled and labelled as not set. Otherwise it is
        ' enabled, labelled with its times, and checked when the schedule's HH:MM start and end
        ' both equal the unit's.
        If mAdo.isNullDate(i単位1_開始時間) Then
            radio単位1.Text = "単位1提供時間 設定なし"
            radio単位1.Enabled = False
        Else
            radio単位1.Enabled = True
            radio単位1.Text = "単位1提供時間 " & fc.d日付関係.時間HM(i単位1_開始時間) & " ～ " & fc.d日付関係.時間HM(i単位1_終了時間) & " (" & d単位1 & "分" & s単位名 & ")"
            If iスケジュール開始時間_HHMM = fc.d日付関係.時間HM(i単位1_開始時間) Then
                If iスケジュール終了時間_HHMM = fc.d日付関係.時間HM(i単位1_終了時間) Then
                    radio単位1.Checked = True
                End If
            End If
        End If
        If mAdo.isNullDate(i単位2_開始時間) Then
            radio単位2.Text = "単位2提供時間 設定なし"
            radio単位2.Enabled = False
        Else
            radio単位2.Enabled = True
            radio単位2.Text = "単位2提供時間 " & fc.d日付関係.時間HM(i単位2_開始時間) & " ～ " & fc.d日付関係.時間HM(i単位2_終了時間) & " (" & d単位2 & "分" & s単位名 & ")"
            If iスケジュール開始時間_HHMM = fc.d日付関係.時間HM(i単位2_開始時間) Then
                If iスケジュール終了時間_HHMM = fc.d日付関係.時間HM(i単位2_終了時間) Then
                    radio単位2.Checked = True
                End If
            End If

        End If
        If mAdo.isNullDate(i単位3_開始時間) Then
            radio単位3.Text = "単位3提供時間 設定なし"
            radio単位3.Enabled = False
        Else
            radio単位3.Enabled = True
            radio単位3.Text = "単位3提供時間 " & fc.d日付関係.時間HM(i単位3_開始時間) & " ～ " & fc.d日付関係.時間HM(i単位3_終了時間) & " (" & d単位3 & "分" & s単位名 & ")"
            If iスケジュール開始時間_HHMM = fc.d日付関係.時間HM(i単位3_開始時間) Then
                If iスケジュール終了時間_HHMM = fc.d日付関係.時間HM(i単位3_終了時間) Then
                    radio単位3.Checked = True
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Selects the first combo item whose key equals the first character of the saved state. If no
    ''' item matches, the selection is unchanged.
    ''' </summary>
    Private Sub s_selCmb利用者の状態(ByVal i利用者の状態 As String)
        For Each item As cComboData In クライアントForm.ComboBox1.Items
            If item.内部キー = Mid(i利用者の状態, 1, 1) Then
                クライアントForm.ComboBox1.SelectedItem = item
                Exit For
            End If
        Next
    End Sub


    Public Overrides Sub クライアントForm_Clickカレンダー日付_クリック前(ByVal sender As MyButton, ByRef isCancel As Boolean)
        ' The day number comes from the button text and indexes m記録_〆 directly.
        Dim dd As Integer = fc.ToInt(sender._My文字列)
        If m記録_〆 IsNot Nothing AndAlso m記録_〆(dd) IsNot Nothing Then
            ' With a 〆 record on the day, a selected day whose record is 終了 cannot be unselected.
            ' An unselected day whose record is anything else cannot be selected. isCancel stops
            ' the click.
            If sender._MyIs選択状態 Then
                If m記録_〆(dd)._p記録区分 = en.サービス開始終了記録.終了 Then
                    MsgBox(dd & "日は「〆(" & m記録_〆(dd)._p記録区分.ToString & ")」記録があるのでクリックできません。", MsgBoxStyle.Exclamation)
                    isCancel = True
                End If
            Else
                If m記録_〆(dd)._p記録区分 <> en.サービス開始終了記録.終了 Then
                    MsgBox(dd & "日は「〆(" & m記録_〆(dd)._p記録区分.ToString & ")」記録があるのでクリックできません。", MsgBoxStyle.Exclamation)
                    isCancel = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ignored during initial display. Otherwise it applies the standalone enable rules, then runs
    ''' the shared change handler.
    ''' </summary>
    Private Sub クライアントForm_リハビリマネジメント加算_CheckChanged(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 Then
            Exit Sub
        End If

        changeControlStatusByリハマネ加算_単独()

        クライアントForm_Value_Changed(sender, e)

    End Sub


    ''' <summary>
    ''' Decides whether standalone rehab-management Ⅱ or Ⅲ is active. Weekly bubbles never allow it.
    ''' </summary>
    Private Sub changeControlStatusByリハマネ加算_単独()
        Dim bオフ As Boolean = False
        With クライアントForm

            bオフ = False
            ' In weekly mode both standalone boxes are cleared and disabled, and normal controls
            ' stay on.
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then '今回、週間に対応しない。
                .chkリハマネ加算単独.Checked = False
                .chkリハマネ加算単独Ⅲ.Checked = False
                クライアントForm.chkリハマネ加算単独.Enabled = False
                クライアントForm.chkリハマネ加算単独Ⅲ.Enabled = False

                bオフ = True
            Else
                .chkリハマネ加算単独.Enabled = True
                .chkリハマネ加算単独Ⅲ.Enabled = True
                .radioリハマネ_加算Ⅱ_6月以内.Enabled = True
                .radioリハマネ_加算Ⅱ_6月超.Enabled = True
                .radioリハマネ_加算Ⅲ_6月以内.Enabled = True
                .radioリハマネ_加算Ⅲ_6月超.Enabled = True
                'Ver4.1.0 排他 単独Ⅱ/Ⅲ - Ⅲ/Ⅳ
                If .chkリハマネ加算単独.Checked Then
                    .chkリハマネ加算単独Ⅲ.Enabled = False
                    .radioリハマネ_加算Ⅲ_6月以内.Enabled = False
                    .radioリハマネ_加算Ⅲ_6月超.Enabled = False

                ElseIf .chkリハマネ加算単独Ⅲ.Checked Then
                    .chkリハマネ加算単独.Enabled = False
                    .radioリハマネ_加算Ⅱ_6月以内.Enabled = False
                    .radioリハマネ_加算Ⅱ_6月超.Enabled = False
                Else
                    bオフ = True
                End If
            End If

            ' bオフ is True when standalone mode is off or the view is weekly, and then the normal
            ' controls are enabled (the calendar only when no provision-ticket date list locked it).
            ' In standalone Ⅱ or Ⅲ, the time, provider, calendar and other add-on controls are
            ' disabled.
            .gb提供時間.Enabled = bオフ
            .radioリハマネ_なし.Enabled = bオフ
            .radioリハマネ_加算Ⅰ.Enabled = bオフ
            .radioリハマネ_加算Ⅳ_6月以内.Enabled = bオフ
            .radioリハマネ_加算Ⅳ_6月超.Enabled = bオフ

            .pnlリハマネ加算以外_1.Enabled = bオフ
            .pnlリハマネ加算以外_2.Enabled = bオフ
            .gb提供事業所情報.Enabled = bオフ
            .dateカレンダー.Enabled = bオフ AndAlso Not mIs提供票による日付Disable

            ' In standalone mode the calendar keeps only the month-end day. For example, a 30-day
            ' month leaves only index 30 True.
            If bオフ = False Then

                For Each ix In カレンダ_日付List.Select(Function(value As Boolean, index As Integer) New With {.value = value, .index = index})
                    カレンダ_日付List(ix.index) = ix.index = d日付関係.月末(m対象年月1日).Day
                Next

                画面_dateカレンダー._My選択日リスト = カレンダ_日付List

                ' The time boxes are cleared with the flag raised, so the time-change override
                ' neither pushes data nor rechecks 日常生活上の世話.
                mIsScreen2Dataの処理中 = True
                .time開始時間.Text = ""
                .time終了時間.Text = ""
                mIsScreen2Dataの処理中 = False
            End If

        End With
    End Sub


    ''' <summary>
    ''' A VISIT number edit is pushed into the data only after initial display.
    ''' </summary>
    Private Sub クライアントForm_txtVISIT_ID_Changed(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
        End If
    End Sub

End Class
