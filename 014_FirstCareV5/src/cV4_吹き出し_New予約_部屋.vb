' Drives the room-reservation balloon: a constructor builds a cデータ_予約情報 record for a new, transfer
' (転室) or existing reservation and opens f吹き出し_New部屋予約, then 初期表示処理 pushes the record into the
' controls, fills the residential-service lists and attaches handlers. User edits flow back
' through InvokeScreen2Data into mData, with mIsScreen2Dataの処理中 as the guard that stops handlers
' from re-entering while code is setting controls. IsDataOK runs before saving: room and person
' overlap queries against T_入居管理_入居期間管理_部屋予約情報, then enrolment-date warnings and per-period limits
' on ancillary and residential services. The residential services are kept in two lists, one for
' each of the 令和元年9月以前 and 令和元年10月以降 periods, and the clicked dates decide which of them is shown.
Imports FCLib

Public Class cV4_吹き出し_New予約_部屋
    Inherits cV4_吹き出し_予約_共通

    ''' <summary>
    ''' The long-stay service type of the 特養 editions: 54 (地域密着型介護老人福祉施設) for the small 特養
    ''' edition, otherwise 51 (介護福祉施設).
    ''' </summary>
    Private ReadOnly Property 特養版_サービス種類 As Integer
        Get
            ' Read only by IsDataOK, and only when the edition is not 老健 and the use is not short
            ' stay.
            Return If(FCLib.fc.Is小規模特養版, 54, 51)
        End Get
    End Property

    ''' <summary>
    ''' Set by the constructors: 新規作成 for a plain new reservation, 転室登録 when a transfer source
    ''' record is passed, and 既存更新 for an existing record. It decides how the person-overlap check
    ''' treats the transfer source, which save prompt IsDataOK shows, and whether default services
    ''' are seeded into mData.
    ''' </summary>
    Private Enum enumスケジュールの登録方法
        新規作成
        転室登録
        既存更新
    End Enum

    ''' <summary>
    ''' Only 居住サービス is passed in this class, but the switcher also treats 指定なし as the residential
    ''' list.
    ''' </summary>
    Private Enum enum保険外サービス区分
        指定なし = 0
        付帯サービス
        居住サービス
    End Enum


    ''' <summary>
    ''' Selects which of the two residential-service lists s_show新旧保険外サービスの切り替え makes visible.
    ''' </summary>
    Private Enum enum新旧表示区分
        令和元年10月以降
        令和元年9月以前
    End Enum

    ''' <summary>
    ''' Written only by s_show新旧保険外サービスの表示 from the clicked dates. True means the reservation has no
    ''' days in that period; both False means the reservation spans both periods, which is also the
    ''' starting state. IsDataOK uses the pair to decide which service lists to check and whether to
    ''' name the period in its messages.
    ''' </summary>
    Private mIs令和元年9月以前なし As Boolean = False
    Private mIs令和元年10月以降なし As Boolean = False

    ''' <summary>
    ''' Prefixed to IsDataOK error messages only when both periods apply, so the user can tell which
    ''' list failed.
    ''' </summary>
    Private Const mConst令和元年9月以前の期間 As String = "令和元年9月末まで"
    Private Const mConst令和元年10月以降の期間 As String = "令和元年10月以降"

    ''' <summary>
    ''' Caption for lbl金額表示_居住: the older list shows tax-inclusive prices, the 201910 list shows
    ''' base (本体) prices.
    ''' </summary>
    Private Const mConst金額表示_税込み As String = "（金額は税込み表示）"
    Private Const mConst金額表示_本体 As String = "（金額は本体表示）"

    ''' <summary>
    ''' Created in NewProc and registered as Run.クライアントForm; every method here reads its controls
    ''' through this field.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_New部屋予約
    ''' <summary>
    ''' The working record. Each constructor replaces it, InvokeScreen2Data writes control values
    ''' into it, and Getデータ_基本 hands it to the base class for saving.
    ''' </summary>
    Public mData As cデータ_予約情報

    Private enスケジュールの登録方法 As enumスケジュールの登録方法

    ''' <summary>
    ''' Taken from the insurance record at the start date, and only when that record has a 被保険者番号.
    ''' </summary>
    Dim mIs開始日での予防利用者 As Boolean

    ''' <summary>
    ''' Captured by the update constructor as the confirmed flag the record had when it was opened.
    ''' </summary>
    Private m直前の予約確定フラグ As Boolean

    ''' <summary>
    ''' Empty for a plain new reservation and set for transfer and update. When it is non-empty,
    ''' カテゴリ別共通リスト_Clicking refuses a change of user. In transfer mode IsDataOK treats a person
    ''' overlap with this user as the transfer source rather than as a conflict.
    ''' </summary>
    Private m初期状態のFK_利用者 As String
    ''' <summary>
    ''' Original period of an existing reservation. IsDataOK compares the edited period against it
    ''' to warn when the reservation shrinks.
    ''' </summary>
    Private m初期状態の開始日 As DateTime
    Private m初期状態の終了日 As DateTime

    ''' <summary>
    ''' Floor and room names, used only to build the title label in 初期表示処理.
    ''' </summary>
    Private mFloor As String
    Private mRoom As String

    ''' <summary>
    ''' Placeholder shown in the name box. IsDataOK rejects it like an empty name when no user key
    ''' is set.
    ''' </summary>
    Private m初期表示_氏名 As String

    '2021/06/03
    Private m無期限_退所日 As DateTime

    ''' <summary>
    ''' Whether the end-date calendar is in use. The button toggles it, and s_show退所日カレンダーなどの設定_非設定
    ''' forces it on for short stays and for any end date other than the open-ended sentinel.
    ''' </summary>
    Private mIs退所日を設定 As Boolean
    ''' <summary>
    ''' One-shot request for s_show退所日カレンダーなどの設定_非設定 to seed a default end date; that method clears
    ''' it after use.
    ''' </summary>
    Private mIs退所日_デフォルト設定 As Boolean

    ''' <summary>
    ''' Copied from the record passed to the update constructor.
    ''' </summary>
    Private m転室元の初期加算開始日 As DateTime
    Private m転室元のリハビリ起算日 As DateTime
    ''' <summary>
    ''' When True, s_加減算設定_入所またはショートステイ_コントロール設定 seeds defaults and treats the schedule as new
    ''' regardless of mode. The update constructor sets it to False.
    ''' </summary>
    Private mIs旧バージョンの部屋情報 As Boolean
    ''' <summary>
    ''' The first user-list click skips the "reset to defaults" confirmation; カテゴリ別共通リスト_Clicking
    ''' clears it afterwards.
    ''' </summary>
    Private mIs始めての利用者リストクリック As Boolean
    ''' <summary>
    ''' Starts True so that events raised during construction and initial display are ignored;
    ''' 初期表示処理 clears it once the controls hold their initial values.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True

    '2023/09/19----------------------
    Private Sub NewProc(isショートステイ As Boolean)
        ' Setup shared by both public constructors. It sets the placeholder name, creates the
        ' form, builds the field list through the base class and creates an empty mData bound to
        ' the reservation table. Callers overwrite mData afterwards for transfer and update.
        m初期表示_氏名 = "(利用者リストから選択)"

        クライアントForm = New f吹き出し_New部屋予約
        ' The previous form is stored before Run.クライアントForm is overwritten; in the other order the
        ' earlier reference would be lost.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        Dim aFields As List(Of cItemData)

        With クライアントForm
            .picタイトル.BackColor = Run.Get背景色と枠色(en.タブボタン_番号.入居状況管理)
            ' Sentinel end date meaning "no leaving date". It must be set here, before any code
            ' compares 終了日 with it, because every open-ended check tests equality against this
            ' value.
            m無期限_退所日 = #12/31/2099#

            ' Residential mode shows GroupBox4, which holds the residential-service lists.
            If Is居住モード = True Then
                .GroupBox4.Visible = True
            Else
            End If
        End With

        ' The base class supplies the control list that defines the fields of the new cデータ_予約情報.
        aFields = MyBase.CreateControlList()

        mData = New cデータ_予約情報(aFields, "T_入居管理_入居期間管理_部屋予約情報")
    End Sub
    ''' <summary>
    ''' Only delegates with an empty room code and DateTime.MinValue as the start date.
    ''' </summary>
    Private Sub New()
        Me.New("", DateTime.MinValue, False, Nothing)
    End Sub

    ''' <summary>
    ''' Constructor for a new reservation on a room and start date. With 転室元の部屋予約データ it becomes a
    ''' transfer: the record is a clone of the source, the user stays fixed and the start date
    ''' cannot be changed. Room names come from the cache, then the default end and expiry dates are
    ''' derived from the start date, and the end-date calendar and user list are set up last.
    ''' </summary>
    Public Sub New(FK_部屋コード As String _
                   , 開始日 As DateTime _
                   , isショートステイ As Boolean _
                   , Optional 転室元の部屋予約データ As cデータ_予約情報 = Nothing)

        ' Clears any selection left in the shared user list so that it does not fill in this new
        ' reservation.
        m利用者リスト.UnSelectRiyosyaList()

        enスケジュールの登録方法 = enumスケジュールの登録方法.新規作成

        ' Clears the global transfer source; it is set again below only when a source record is
        ' passed.
        Run.吹き出し_転室元_スケジュール = Nothing
        ' A default end date is requested only for plain new reservations in the 老健 or 特養
        ' editions.
        If 転室元の部屋予約データ Is Nothing Then
            If Is老健版 OrElse Is特養版 Then
                mIs退所日_デフォルト設定 = True
            End If
        End If


        '--------------前準備
        NewProc(isショートステイ)

        '2021/03/01
        mIs始めての利用者リストクリック = True

        'シーケンス的におかしいが放置
        If 転室元の部屋予約データ Is Nothing Then
            クライアントForm.GroupBox4.Enabled = False
        End If

        ' Transfer path: the code works on the object returned by Clone instead of the source
        ' reference, and it selects and keeps the source's user so that the user list and IsDataOK
        ' both know which user owns the move.
        If 転室元の部屋予約データ Is Nothing = False Then
            mData = 転室元の部屋予約データ.Clone()
            m初期状態のFK_利用者 = mData.FK_利用者

            mFirstCare_共通情報.Selected利用者Key = mData.FK_利用者
            m利用者リスト.RefreshRiyosyaList()
            enスケジュールの登録方法 = enumスケジュールの登録方法.転室登録

            ' The start date must stay as given for a transfer, so calendar clicks are cancelled
            ' by this handler and the month and year navigation buttons are hidden.
            AddHandler クライアントForm.dateカレンダー_開始日._MyClicking, AddressOf クライアントForm_Calendar日付クリック拒否

            クライアントForm.dateカレンダー_開始日._MyIs前月_前年ボタン表示 = False
            クライアントForm.dateカレンダー_開始日._MyIs次月_翌年ボタン表示 = False

            ' Exposes the transfer source through Run so that other code can reach it while this
            ' balloon is open.
            Run.吹き出し_転室元_スケジュール = 転室元の部屋予約データ
        End If


        ' The room code indexes the cached room information to get the display name, floor and
        ' room name.
        With mData
            Dim aCash As cデータ_NewType_登録_部屋情報

            .FK_部屋コード = FK_部屋コード
            aCash = mCashManager.Get部屋情報(.FK_部屋コード)

            .名称 = aCash(.FK_部屋コード)
            mFloor = aCash.フロア情報
            mRoom = aCash.部屋名称

            ' End-date defaults are applied in order, and each one can overwrite the previous:
            ' residential mode uses a fixed date, otherwise the start date is offset by 7 through
            ' 翌日または前日. Non-short-stay use then switches to the open-ended sentinel, and a transfer
            ' finally takes the source's end date.
            .開始日 = 開始日
            If Is居住モード = True Then
                .終了日 = #4/30/2023#
            Else
                .終了日 = d日付関係.翌日または前日(.開始日, 7)
            End If
            If isショートステイ = False Then
                .終了日 = m無期限_退所日
            End If
            ' The reservation expiry date is the start date offset by 10.
            .予約有効期限 = d日付関係.翌日または前日(.開始日, 10)
            .送迎区分 = "なし"
            .予約確定フラグ = False

            ' 新規登録の場合、ベッド移送種類は空にする
            .ベッドの種類 = String.Empty

            ' A transfer copies its end date, usage form and confirmed flag from the source
            ' record, replacing the defaults set above.
            If Not 転室元の部屋予約データ Is Nothing Then
                .終了日 = 転室元の部屋予約データ.終了日
                .利用形態 = 転室元の部屋予約データ.利用形態
                .予約確定フラグ = 転室元の部屋予約データ.予約確定フラグ

            End If

            '加算の設定-------------------------
            Call Me.show生活介護版の自立用_加算と付帯サービスPanel(mData.FK_利用者)

        End With

        ' Runs after mData's end date is final, because it reads that date to decide whether the
        ' end-date calendar is shown.
        Call s_show退所日カレンダーなどの設定_非設定()

        Call m利用者リスト.Show利用者リスト(True)

    End Sub
    Private Sub show生活介護版の自立用_加算と付帯サービスPanel(iFK_利用者 As String)


    End Sub

    'Add by 2020/05/22 -----------------------------------------
    Private Sub クライアントForm_Calendar日付クリック拒否(sender As MyButton, ByRef isCancel As Boolean)
        ' Cancels the click so the start calendar keeps the date of the transfer.
        MsgBox(enumスケジュールの登録方法.転室登録.ToString & "では開始日は変更できません")
        isCancel = True
    End Sub
    'Add by  -----------------------------------------------


    Public Sub New(予約情報_データ As cデータ_予約情報)

        ' Constructor for an existing reservation. It keeps the original period for IsDataOK's
        ' shrink warning and works on a clone of the record.
        m初期状態の開始日 = 予約情報_データ.開始日

        m初期状態の終了日 = 予約情報_データ.終了日
        m利用者リスト.Show利用者リスト(False)


        ' Update mode: IsDataOK skips the plain new-reservation prompt and checks whether the
        ' period was shortened.
        enスケジュールの登録方法 = enumスケジュールの登録方法.既存更新

        Run.吹き出し_転室元_スケジュール = Nothing

        '-----------------------
        Me.NewProc(予約情報_データ._pIs利用はショートステイ)

        mIs旧バージョンの部屋情報 = False

        '2022/03/15
        m転室元の初期加算開始日 = 予約情報_データ._p転室元_初期加算開始日
        m転室元のリハビリ起算日 = 予約情報_データ._p転室元_リハビリ起算日

        ' 更新キー is assigned again after Clone. Both overlap queries in IsDataOK add this key to
        ' their conditions, and setOKボタン_有効 enables Delete only when the key is non-empty.
        mData = 予約情報_データ.Clone()
        mData.更新キー = 予約情報_データ.更新キー
        With mData
            Dim aCash As cデータ_NewType_登録_部屋情報
            aCash = mCashManager.Get部屋情報(.FK_部屋コード)
            .名称 = aCash(.FK_部屋コード)
            ' The building name is looked up from the third character of the room code (Mid is
            ' 1-based, length 1), rather than from the cached floor information used for new
            ' reservations.
            mFloor = c登録_NewType_部屋情報画面.Get建物名称(Mid(.FK_部屋コード, 3, 1))
            mRoom = aCash.部屋名称

            .送迎区分 = 予約情報_データ.送迎区分
            .予約確定フラグ = 予約情報_データ.予約確定フラグ
            m直前の予約確定フラグ = .予約確定フラグ

            .ベッドの種類 = 予約情報_データ.ベッドの種類
            .利用形態 = 予約情報_データ.利用形態
        End With

        ' A reservation with a user key selects that user in the list and records it as the fixed
        ' initial user, so the user cannot be changed later.
        If Not "" = mData.FK_利用者 Then
            mFirstCare_共通情報.Selected利用者Key = mData.FK_利用者

            m利用者リスト.RefreshRiyosyaList()
            m初期状態のFK_利用者 = mData.FK_利用者

        End If

        ' A name-only reservation has no key, so the list is cleared and shown for picking a user.
        If "" = mData.FK_利用者 Then
            m利用者リスト.UnSelectRiyosyaList()
            m利用者リスト.Show利用者リスト(True)

        End If

        Call show生活介護版の自立用_加算と付帯サービスPanel(mData.FK_利用者)

        クライアントForm.dateカレンダー_開始日._MyIs月固定 = False
        ' Same end-date calendar setup as the new-reservation path, run once mData holds the
        ' stored dates.
        Call s_show退所日カレンダーなどの設定_非設定()

    End Sub
    ''' <summary>
    ''' These overrides hand the base class the form's controls, so the shared balloon logic can
    ''' work with them without knowing this form's type.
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
            Return クライアントForm.dateカレンダー_開始日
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

    ''' <summary>
    ''' Runs when the form starts. It configures both calendars for single dates, fills the gender
    ''' combo and sets the confirmed and direct-entry boxes from mData, then hands over to 初期表示処理.
    ''' The combo order matters: index 1 is 男性 and index 2 is 女性 in both 初期表示処理 and
    ''' カテゴリ別共通リスト_Click.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            If Is居住モード = True Then
                If Is居住モード = True Then
                    .zBase保険者情報.Visible = False
                End If
            End If
            Call InitContorols()

            .dateカレンダー_開始日.Visible = True
            .dateカレンダー_開始日._MyIs日付複数選択可 = False
            .dateカレンダー_終了日.Visible = True
            .dateカレンダー_終了日._MyIs日付複数選択可 = False

            .chk氏名を直接入力.Checked = False
            With .cmb性別
                .Items.Add(New FCLib.cComboData("不明", "不明"))
                .Items.Add(New FCLib.cComboData("男性", "男性"))
                .Items.Add(New FCLib.cComboData("女性", "女性"))
                ' Selecting index 0 guarantees a SelectedItem, which InvokeScreen2Data casts to
                ' cComboData.
                .SelectedIndex = 0
            End With

            .chk予約確定.Checked = mData.予約確定フラグ
            ' Once a reservation is confirmed, the box is disabled so it cannot be unconfirmed
            ' here.
            .chk予約確定.Enabled = Not .chk予約確定.Checked

            ' Direct name entry is only offered to reservations without a registered user.
            .chk氏名を直接入力.Enabled = "" = mData.FK_利用者

        End With


        初期表示処理()
    End Sub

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
    ''' Deleting a confirmed reservation needs the 月間個人実績更新 right or admin rights. A confirmed
    ''' reservation also gets a critical Yes/No warning listing the period, while an unconfirmed one
    ''' goes straight to the base delete.
    ''' </summary>
    Public Overrides Sub Click吹き出し_削除ボタン()
        If mData.予約確定フラグ = True _
            AndAlso Not PropRes.IsUser権限_月間個人実績更新機能 _
            AndAlso Not PropRes.IsUserAdmin Then

            MsgBox("スケジュールの更新権限がないユーザーなので、削除できません")
            Return

        Else
            Dim aMsg As String

            ' The warning shows the period in Japanese era form, and an open-ended end date
            ' appears as (無期限) instead of the sentinel date.
            aMsg = "【注意】" & vbCr _
                    & vbCr _
                    & d日付関係.和暦YMD(mData.開始日, False) _
                    & " ～ " _
                    & IIf(mData.終了日 = m無期限_退所日, "(無期限) ", d日付関係.和暦YMD(mData.終了日, False)) _
                    & "の期間中の" & vbCr _
                    & IIf(Is居住モード, "　　・居住サービス", "") _
                    & vbCr _
                    & vbCr & "の全てが削除されます。" _
                    & vbCr _
                    & vbCr & "続行しますか？"

            If Me.mData.予約確定フラグ = True Then

                If MsgBox(aMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.No Then
                    Return

                End If

            End If

            MyBase.Click吹き出し_削除ボタン()

        End If
    End Sub

    ''' <summary>
    ''' Validation run before saving. It returns False as soon as the user declines a prompt or a
    ''' hard rule fails. The order is: name present, room overlap, person overlap, and then either a
    ''' save prompt for unconfirmed reservations or, for confirmed ones, enrolment-date warnings,
    ''' ancillary-service presence and count limits, residential zero-price checks and a save prompt
    ''' that depends on the mode. The isNew parameter is not read.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        Dim aFC As FCLib.cAdo = AdoObj_Seq

        With aFC
            '予約の指定不備---------------------------------
            If "" = mData.FK_利用者 Then
                If m初期表示_氏名 = mData.利用者名 _
                        OrElse "" = mData.利用者名 Then

                    MsgBox("予約者氏名を入力してください。")
                    Return False

                End If
            Else

            End If

            '日付の重複-------------------
            Dim aWhere As String

            ' Outside residential mode a saved service type is chosen: short stay takes 22 or 21
            ' depending on the 老健 edition, and long stay takes 52 for 老健 or else 特養版_サービス種類.
            If Is居住モード = True Then
            Else
                Dim aSavedサービス種類 As Integer = 0

                If mData._pIs利用はショートステイ Then
                    '2021/02/08
                    aSavedサービス種類 = IIf(Is老健版, 22, 21)

                Else
                    aSavedサービス種類 = IIf(Is老健版, 52, 特養版_サービス種類)
                End If
            End If

            ' Room overlap query: same room, the update key when present, and any one of three
            ' conditions: the other start falls in the new range, the other end falls in it, or
            ' the new start falls inside the other range. For example, with an existing stay on
            ' days 1–31 and a new one on days 10–15, the first two conditions fail and the third
            ' matches because day 10 lies between 1 and 31.
            aWhere = FCLib.mV4_Ado.SQL_検索_任意のキー("FK_部屋コード", mData.FK_部屋コード, False)

            If Not mData.更新キー = "" Then
                aWhere = aWhere & " And " & FCLib.mV4_Ado.SQL_検索_更新キー(mData.更新キー, True)

            End If
            aWhere = aWhere _
                        & " And (" _
                            & FCLib.mV4_Ado.SQL_検索_任意のキー_Between _
                                              ("開始日" _
                                              , fc.d日付関係.西暦YMD(mData.開始日) _
                                              , fc.d日付関係.西暦YMD(mData.終了日) _
                                              ) _
                            & " Or " & FCLib.mV4_Ado.SQL_検索_任意のキー_Between _
                                              ("終了日" _
                                              , fc.d日付関係.西暦YMD(mData.開始日) _
                                              , fc.d日付関係.西暦YMD(mData.終了日) _
                                              ) _
                            & " Or '" & fc.d日付関係.西暦YMD(mData.開始日) & "'" & " Between [開始日]" & " And " & "[終了日]" _
                                    & ")"


            .GetRs_SelectAll("T_入居管理_入居期間管理_部屋予約情報", aWhere, "")

            Dim aMsg As String

            ' Any returned row counts as a conflict and only the first one is reported. Holding
            ' Shift when the message closes lets the user continue past it.
            If Not .EOF Then
                aMsg = "指定の予約情報では、「部屋」が重複しています。 - " _
                        & vbCr & "利用者：" & .GetString("利用者名") & " さん " _
                        & d日付関係.和暦YMD(.GetDate("開始日"), False) & " ～ " _
                        & IIf(.GetDate("終了日") = m無期限_退所日, "(無期限)", d日付関係.和暦YMD(.GetDate("終了日"), False))

                MsgBox(aMsg)

                If My.Computer.Keyboard.ShiftKeyDown = False Then
                    Return False

                End If

            End If

            ' Person overlap uses the user key when there is one, otherwise an exact name match.
            ' Single quotes are doubled so the name stays inside the SQL string literal.
            If Not "" = mData.FK_利用者 Then
                aWhere = FCLib.mV4_Ado.SQL_検索_FK_利用者(mData.FK_利用者, False)
            Else
                aWhere = "[利用者名] = '" & Replace(mData.利用者名, "'", "''") & "'"
            End If

            If Not "" = mData.更新キー Then
                aWhere = aWhere & " And " & FCLib.mV4_Ado.SQL_検索_更新キー(mData.更新キー, True)

            End If

            aWhere = aWhere _
                        & " And (" _
                            & FCLib.mV4_Ado.SQL_検索_任意のキー_Between _
                                              ("開始日" _
                                              , fc.d日付関係.西暦YMD(mData.開始日) _
                                              , fc.d日付関係.西暦YMD(mData.終了日) _
                                              ) _
                            & " Or " & FCLib.mV4_Ado.SQL_検索_任意のキー_Between _
                                              ("終了日" _
                                              , fc.d日付関係.西暦YMD(mData.開始日) _
                                              , fc.d日付関係.西暦YMD(mData.終了日) _
                                              ) _
                            & " Or '" & fc.d日付関係.西暦YMD(mData.開始日) & "'" & " Between [開始日]" & " And " & "[終了日]" _
                                    & ")"


            .GetRs_SelectAll("T_入居管理_入居期間管理_部屋予約情報", aWhere, "")

            ' In transfer mode, a conflicting row that belongs to the original user is taken as
            ' the source reservation, so the user is asked to confirm the transfer instead of
            ' being blocked. Only the first returned row is examined.
            If Not .EOF Then
                '2022/03/10
                If .GetString("FK_利用者") = m初期状態のFK_利用者 _
                    AndAlso enスケジュールの登録方法 = enumスケジュールの登録方法.転室登録 Then
                    If MsgBox("転室登録を行います。よろしいですか？" _
                                    , MsgBoxStyle.YesNo _
                                    ) = MsgBoxResult.No Then
                        Return False

                    End If

                Else
                    aMsg = "指定の予約情報では、「利用者」が重複しています。 - " _
                            & vbCr & "利用者：" & .GetString("利用者名") & " さん " _
                            & d日付関係.和暦YMD(.GetDate("開始日"), False) & " ～ " _
                            & IIf(.GetDate("終了日") = m無期限_退所日, "(無期限)", d日付関係.和暦YMD(.GetDate("終了日"), False))

                    MsgBox(aMsg)

                    If My.Computer.Keyboard.ShiftKeyDown = False Then
                        Return False

                    End If

                End If

            End If

            '保存確認--------------
            If mData.予約確定フラグ = False Then
                ' Unconfirmed reservations skip every later check and return True after a prompt.
                ' Name-only reservations get a plain save prompt, and registered users are warned
                ' that the monthly schedule cannot expand plans or records until the reservation
                ' is confirmed.
                If "" = mData.FK_利用者 Then

                    If MsgBox("保存しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Return False

                    End If

                Else
                    If MsgBox("「予約確定」が行われていないと、月間スケジュール画面での" _
                                & vbCr _
                                & "予定や実績の展開ができません。" _
                            & vbCr _
                            & vbCr & "続行しますか？" _
                            , MsgBoxStyle.YesNo _
                            ) = MsgBoxResult.No Then
                        Return False

                    End If
                End If

                Return True

            Else
                ' Confirmed path: the cached user record drives the remaining checks. In
                ' residential mode a user missing from the cache (empty PK_Key) cannot be
                ' confirmed.
                With mCashManager.Get利用者情報(mData.FK_利用者)

                    If Is居住モード = True Then
                        If "" = .PK_Key Then
                            MsgBox(mData.利用者名 & " さんは、利用者情報に登録されていないので、「" & クライアントForm.chk予約確定.Text & "」にはできません。")
                            Return False

                        End If
                    End If

                    ' Residential mode words the messages as 入居/退居 instead of 入所/退所.
                    Dim aStr入所 As String = "入所"
                    Dim aStr退所 As String = "退所"

                    If Is居住モード = True Then
                        aStr入所 = "入居"
                        aStr退所 = "退居"

                    End If

                    ' Warns, but allows continuing, when a long-stay reservation starts before the
                    ' recorded admission date. Short stays and users with no admission date are
                    ' skipped.
                    If Not mAdo.isNullDate(.SisetuNyusyoBi) _
                        AndAlso mData.開始日 < .SisetuNyusyoBi _
                        AndAlso Not mData._pIs利用はショートステイ _
                        Then

                        If MsgBox(mData.利用者名 & " さんは、まだ" & aStr入所 & "していません（" & d日付関係.和暦YMD(.SisetuNyusyoBi, False) & "）" _
                                            & vbCr _
                                            & "続行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Return False

                        End If

                    End If

                    ' Warns when the recorded leaving date is on or before the reservation start.
                    ' The comparison is inclusive, so a leaving date equal to the start date also
                    ' triggers it.
                    If Not mAdo.isNullDate(.SisetuTaisyoBi) _
                            AndAlso .SisetuTaisyoBi <= mData.開始日 _
                            AndAlso Not mData._pIs利用はショートステイ _
                            Then
                        If MsgBox(mData.利用者名 & " さんは、すでに" & aStr退所 & "されています（" & d日付関係.和暦YMD(.SisetuTaisyoBi, False) & "）" _
                                            & vbCr _
                                            & "続行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Return False

                        End If
                    End If

                    Dim aHokensyo As cCashHokensyo = .GetHokensyoInf(mData.開始日, True, "")

                    If Is居住モード = True Then
                    Else
                    End If

                    Dim aMsgErr As String = ""

                    ' The True argument builds the list for the earlier period and False the list
                    ' for the later one. Each entry is a separator-joined string whose second
                    ' field is read as a quantity below.
                    Dim a付帯サービスあり_リスト_令和9年9月以前 As List(Of String) = mData.f_Make付帯サービスあり_リスト(True)
                    Dim a付帯サービスあり_リスト_令和10月以降 As List(Of String) = mData.f_Make付帯サービスあり_リスト(False)

                    ' Ancillary services are expected in the 老健 and 特養 editions. If only one
                    ' period applies and its list is empty, one general message is shown.
                    ' Otherwise each applicable empty period sets the message, and when both are
                    ' empty the later assignment wins, so only the 令和元年10月以降 text appears.
                    If Is老健版 OrElse Is特養版 Then

                        aMsgErr = ""

                        If (mIs令和元年9月以前なし = False _
                            AndAlso mIs令和元年10月以降なし = True _
                            AndAlso 0 = a付帯サービスあり_リスト_令和9年9月以前.Count) _
                            OrElse (mIs令和元年9月以前なし = True _
                            AndAlso mIs令和元年10月以降なし = False _
                            AndAlso 0 = a付帯サービスあり_リスト_令和10月以降.Count) Then
                            '片方の期間だけで、その期間に付帯サービスなし
                            aMsgErr = "付帯サービスが設定されていません。"
                        Else
                            '----------------------------------------
                            If mIs令和元年9月以前なし = False Then
                                If a付帯サービスあり_リスト_令和9年9月以前.Count = 0 Then
                                    aMsgErr = mConst令和元年9月以前の期間 & "の期間に付帯サービスが設定されていません。"

                                End If
                            End If
                            If mIs令和元年10月以降なし = False Then
                                If a付帯サービスあり_リスト_令和10月以降.Count = 0 Then
                                    aMsgErr = mConst令和元年10月以降の期間 & "の期間に付帯サービスが設定されていません。"

                                End If
                            End If
                        End If
                        If aMsgErr <> "" Then
                            If MsgBox(aMsgErr & "(食事など)" & vbCr & "続行しますか？" _
                                    , MsgBoxStyle.YesNo _
                                    ) = MsgBoxResult.No Then
                                Return False

                            End If
                        End If
                    End If

                    '付帯サービス上限チェック
                    '個数
                    Dim a集計数量_令和元年9月以前 As Integer = 0
                    ' Count check per period: the total starts at 1 in the 老健 and 特養 editions and
                    ' at 0 otherwise, then adds the second field of each entry, and reaching 10
                    ' rejects the save. For example, in 老健 with entries of 3, 3 and 3 the running
                    ' totals are 4, 7 and 10, so the third entry fails; in other editions the same
                    ' entries total 9 and pass.
                    Dim a集計数量_令和元年10月以降 As Integer = 0

                    If Is老健版 OrElse Is特養版 Then
                        a集計数量_令和元年9月以前 = 1
                        a集計数量_令和元年10月以降 = 1

                    End If
                    If mIs令和元年9月以前なし = False Then
                        For Each s In a付帯サービスあり_リスト_令和9年9月以前
                            Dim a集計項目() As String = Split(s, cデータ_予約情報._項目セパレート文字)

                            ' Each entry is padded to four fields so that reading the second field
                            ' cannot go out of range when an entry has fewer separators.
                            ReDim Preserve a集計項目(3)

                            a集計数量_令和元年9月以前 = a集計数量_令和元年9月以前 + fc.ToInt(a集計項目(1), False)

                            If 10 <= a集計数量_令和元年9月以前 Then
                                Dim aMsg_令和元年 As String

                                aMsg_令和元年 = ""

                                ' The period name is added only when the other period also
                                ' applies; with a single period the message needs no qualifier.
                                If mIs令和元年10月以降なし = False Then
                                    aMsg_令和元年 = mConst令和元年9月以前の期間 & "の期間で"

                                End If

                                MsgBox(String.Format("{0}{1}{2}{3}", aMsg_令和元年, "付帯サービスの指定にエラーがありました。", vbCr & vbCr, "付帯サービスの個数は「合計で10件以上」登録できません"))

                                Return False

                            End If

                        Next
                    End If


                    If mIs令和元年10月以降なし = False Then
                        For Each s In a付帯サービスあり_リスト_令和10月以降
                            Dim a集計項目() As String = Split(s, cデータ_予約情報._項目セパレート文字)

                            ReDim Preserve a集計項目(3)

                            a集計数量_令和元年10月以降 = a集計数量_令和元年10月以降 + fc.ToInt(a集計項目(1), False)

                            If 10 <= a集計数量_令和元年10月以降 Then
                                Dim aMsg_令和元年 As String

                                aMsg_令和元年 = ""

                                If mIs令和元年9月以前なし = False Then
                                    aMsg_令和元年 = mConst令和元年10月以降の期間 & "の期間で"

                                End If

                                MsgBox(String.Format("{0}{1}{2}{3}", aMsg_令和元年, "付帯サービスの指定にエラーがありました。", vbCr & vbCr, "付帯サービスの個数は「合計で10件以上」登録できません"))

                                Return False

                            End If

                        Next
                    End If

                    '居住サービス---------------------------------------------------------------
                    If Is居住モード = True Then
                        ' Residential mode: every selected row of the older list must have a
                        ' nonzero 単価, read through Null2Int. Messages build up one line per
                        ' offending item so that all of them are reported together. The list is
                        ' checked only when the earlier period applies.
                        Dim aMsgErr居住 As String = ""

                        If mIs令和元年9月以前なし = False Then

                            For Each wItem In クライアントForm.My部屋吹き出し_居住サービス一覧リスト1.Items
                                If wItem.Is選択済み Then
                                    If 0 = mAdo.Null2Int(wItem.単価) Then
                                        aMsgErr居住 = aMsgErr居住 & "「" & Trim(wItem.名称) & "」の単価に「0円」は指定できません。" & vbCr
                                    End If
                                End If

                            Next
                        End If


                        If aMsgErr居住 <> "" Then
                            Dim aMsg_令和元年 As String

                            aMsg_令和元年 = ""

                            If mIs令和元年10月以降なし = False Then
                                aMsg_令和元年 = mConst令和元年9月以前の期間 & "の期間で"

                            End If

                            '2021/06/25
                            MsgBox(aMsg_令和元年 & "居住サービスの指定にエラーがありました。" _
                                & vbCr _
                                & vbCr & aMsgErr居住)
                            Return False

                        End If

                        '新消費税リストの検査
                        aMsgErr居住 = ""
                        If mIs令和元年10月以降なし = False Then

                            ' The 201910 list is checked on 本体単価 instead of 単価, because that list
                            ' holds base prices.
                            For Each wItem In クライアントForm.My部屋吹き出し_居住サービス一覧リスト_201910.Items
                                If wItem.Is選択済み Then
                                    If 0 = mAdo.Null2Int(wItem.本体単価) Then
                                        aMsgErr居住 = aMsgErr居住 & "「" & Trim(wItem.名称) & "」の単価に「0円」は指定できません。" & vbCr
                                    End If
                                End If

                            Next
                        End If

                        If aMsgErr居住 <> "" Then
                            Dim aMsg_令和元年 As String

                            aMsg_令和元年 = ""

                            If mIs令和元年9月以前なし = False Then
                                aMsg_令和元年 = mConst令和元年10月以降の期間 & "の期間で"

                            End If

                            MsgBox(aMsg_令和元年 & "居住サービスの指定にエラーがありました。" _
                                & vbCr _
                                & vbCr & aMsgErr居住)
                            Return False

                        End If
                    End If
                End With

                ' Used in the period-shrink warning below.
                Dim aErrTitle As String = "居住サービス"

                ' Final save prompt by mode. A new reservation gets a plain prompt and a transfer
                ' skips the date comparison. An update warns when the start moved later or the end
                ' moved earlier, because residential services outside the new period will be
                ' deleted. For example, with original days 1–31, a change to 5–31 warns, while a
                ' change to 1–40 only asks to save.
                If enスケジュールの登録方法 = enumスケジュールの登録方法.新規作成 Then
                    If MsgBox("保存しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Return False

                    End If

                Else

                    If enスケジュールの登録方法 = enumスケジュールの登録方法.転室登録 Then
                        '日付変更の検査は行わない
                    ElseIf m初期状態の開始日 < mData.開始日 _
                        OrElse mData.終了日 < m初期状態の終了日 Then

                        aMsg = "部屋予期間を変更した場合、" _
                                & vbCr _
                                & "変更後は部屋予約期間外となる" & aErrTitle & "は削除されます。" _
                                & vbCr _
                                & vbCr & "保存しますか？"

                        If MsgBox(aMsg, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Return False

                        End If
                    Else

                        If MsgBox("保存しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Return False

                        End If
                    End If

                End If


                Return True

            End If

        End With
    End Function

    ''' <summary>
    ''' Returns True and leaves errItems unchanged.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo _
                                                , ByRef errItems As List(Of String)) As Boolean

        Dim aRet As Boolean = True

        With iキャッシュ_データ

        End With

        Return aRet
    End Function

    ''' <summary>
    ''' Pushes mData into the controls, then builds the service lists, clears the guard, copies the
    ''' screen back into mData once and attaches the handlers. The handlers are attached last, so
    ''' none of the control assignments made here raise the AddHandler_Sub events.
    ''' </summary>
    Public Sub 初期表示処理()

        With クライアントForm

            .lblサービス種類タイトル.Text = "部屋予約 " & mFloor & " " & mRoom & " " & mData.名称

            ' All of the calendar, name, insurance and gender setup is skipped when the start date
            ' is null.
            If mAdo.isNullDate(mData.開始日) = False Then

                .dateカレンダー_開始日._Myデフォルト年月 = mData.開始日
                .dateカレンダー_開始日._Myデフォルト日付 = d日付関係.日付D_Int(mData.開始日)

                .dateカレンダー_終了日._Myデフォルト年月 = mData.終了日
                .dateカレンダー_終了日._Myデフォルト日付 = d日付関係.日付D_Int(mData.終了日)

                Call show開始_終了日_期間()

                With .chk氏名を直接入力
                    ' Direct entry is checked only for a name-only reservation: no user key but a
                    ' stored name.
                    .Checked = IIf("" = mData.FK_利用者 AndAlso Not "" = mData.利用者名, True, False)

                End With


                .txt予約者氏名.Text = mData.利用者名

                ' With no stored name the placeholder is shown in blue. IsDataOK rejects the
                ' placeholder as a name.
                If "" = mData.利用者名 Then
                    .txt予約者氏名.Text = m初期表示_氏名
                    .txt予約者氏名.ForeColor = Color.Blue
                End If

                .txt保険者番号.Text = mData.保険者番号
                .txt被保険者番号.Text = mData.被保険者番号

                ' For a registered user, the cached gender replaces the stored one when it is
                ' non-empty, and the insurance record at the start date sets the 予防 flag. A
                ' far-future lookup is used when the start date is null.
                If Not "" = mData.FK_利用者 Then
                    Dim aCash_Riyosya As cCashRiyosya = mCashManager.Get利用者情報(mData.FK_利用者)

                    If Not "" = aCash_Riyosya.seibetu Then
                        mData.性別 = aCash_Riyosya.seibetu
                    End If

                    Dim aHokensya As cCashHokensyo = aCash_Riyosya.GetHokensyoInf(mData.開始日, True, "")

                    If mAdo.isNullDate(mData.開始日) Then
                        aHokensya = aCash_Riyosya.GetHokensyoInf(#12/31/2099#, False, "")
                    End If

                    mIs開始日での予防利用者 = False
                    If Not "" = aHokensya.HihoNo Then
                        mIs開始日での予防利用者 = aHokensya.IsYobo
                    End If

                End If

                ' Maps the stored gender to the combo order filled in クライアントForm_Myプログラム開始. Any
                ' other value keeps index 0.
                If mData.en性別 = en.部屋情報_性別.男 Then
                    .cmb性別.SelectedIndex = 1
                ElseIf mData.en性別 = en.部屋情報_性別.女 Then
                    .cmb性別.SelectedIndex = 2
                End If

                ' The handler is called directly to make the name and insurance boxes read-only
                ' and redisplay the common list. Its InvokeScreen2Data call does nothing here
                ' because the guard is still raised.
                If Not .chk氏名を直接入力.Checked Then
                    Call クライアントForm_click氏名を直接入力(Nothing, Nothing)
                End If

                .chk予約確定.Checked = mData.予約確定フラグ

                If enスケジュールの登録方法 = enumスケジュールの登録方法.既存更新 Then

                Else


                End If

            End If

            ' Defaults are seeded into mData only in 新規作成 mode. Updates and transfers show what
            ' the record already holds.
            Call s_加減算設定_入所またはショートステイ_コントロール設定(enスケジュールの登録方法 = enumスケジュールの登録方法.新規作成)
            ' Cleared here so the next call actually copies the screen into mData.
            mIsScreen2Dataの処理中 = False
            Call InvokeScreen2Data()

            Call AddHandler_Sub()

            If True Then

            End If

            Call s_付帯サービス_AddHandlerSub()


        End With

    End Sub

    ''' <summary>
    ''' Copies the screen into mData: clicked dates, name, insurance numbers, gender key and
    ''' confirmed flag. It then updates which residential list is visible and the OK and Delete
    ''' buttons. The guard makes nested calls from control events return at once, and the method
    ''' returns True on every path.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean

        If mIsScreen2Dataの処理中 = True Then
            Return True

        Else
            mIsScreen2Dataの処理中 = True

        End If

        With クライアントForm

            mData.開始日 = .dateカレンダー_開始日._Myクリック年月日
            mData.終了日 = .dateカレンダー_終了日._Myクリック年月日

            mData.利用者名 = .txt予約者氏名.Text
            mData.保険者番号 = .txt保険者番号.Text
            mData.被保険者番号 = .txt被保険者番号.Text

            ' The stored gender is the 内部キー of the selected cComboData, not the displayed text.
            mData.性別 = CType(.cmb性別.SelectedItem, cComboData).内部キー

            mData.予約確定フラグ = .chk予約確定.Checked

            Call s_show新旧保険外サービスの表示()

        End With


        Call setOKボタン_有効()


        mIsScreen2Dataの処理中 = False


        Return True
    End Function

    Private Function f_check入所または短期専用の食事(isショートステイ As Boolean, iTag As String) As Boolean

        Dim aRet As Boolean = False

        '2019/09/02
        '短期入所専用は存在しない
        Return aRet
    End Function

    Public Overrides Sub btnOK_Click_Extra()

        With クライアントForm

        End With

    End Sub

    ''' <summary>
    ''' Shared handler for checkboxes, text boxes and combos. It forwards to InvokeScreen2Data
    ''' unless code is currently setting controls.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)

        If mIsScreen2Dataの処理中 = False Then
            InvokeScreen2Data()
            mIsScreen2Dataの処理中 = False
        End If
    End Sub

    ''' <summary>
    ''' Walks each day from the start date and rejects as soon as the insurance record for that day
    ''' has a 要介護度 containing 要支援. The walk ends at the earlier of the end date and the start offset
    ''' by 365*3+1, so an open-ended sentinel end date is capped there. The user comes from mData,
    ''' or from the list selection when mData has no key.
    ''' </summary>
    Private Function f_Is予防利用者の入所指定エラーなし(iFK_利用者 As String, i開始日 As DateTime, i終了日 As DateTime, i入所Text As String) As Boolean

        Dim aStart入所 As DateTime = i開始日

        '3年を超えている場合、検査は3年間のみとする
        Dim aMax As DateTime = d日付関係.翌日または前日(aStart入所, (365 * 3) + 1)

        If i終了日 < aMax Then
            aMax = i終了日
        End If


        While aStart入所 <= aMax

            With mCashManager.Get利用者情報(IIf("" <> mData.FK_利用者, mData.FK_利用者, mFirstCare_共通情報.Selected利用者Key))

                Dim aHokensya As cCashHokensyo = .GetHokensyoInf(aStart入所, True, "")

                If 0 < InStr(aHokensya.Yokaigodo, "要支援") Then
                    MsgBox("介護予防利用者は、利用形態に「" & i入所Text & "」を指定できません" & vbCr & _
                           "　　※ 被保険者証情報：" & d日付関係.和暦YMD(aHokensya.hyojiKaisiBi, False) & " ～ " & _
                           d日付関係.和暦YMD(aHokensya.hyojiSyuryoBi, False) & _
                           " (" & aHokensya.Yokaigodo & ")")

                    Return False
                End If
            End With
            aStart入所 = d日付関係.翌日または前日(aStart入所, 1)
        End While

        Return True

    End Function

    ''' <summary>
    ''' Checking direct entry unlocks the name, insurance and gender controls, blanks them and
    ''' clears the list selection. Unchecking locks them and redisplays the common list. Either way
    ''' the screen is then copied into mData.
    ''' </summary>
    Private Sub クライアントForm_click氏名を直接入力(sender As Object, e As EventArgs)


        With クライアントForm
            .txt予約者氏名.ReadOnly = Not (.chk氏名を直接入力.Checked)

            .txt保険者番号.ReadOnly = .txt予約者氏名.ReadOnly
            .txt被保険者番号.ReadOnly = .txt予約者氏名.ReadOnly
            .cmb性別.Enabled = Not .txt予約者氏名.ReadOnly

            If .chk氏名を直接入力.Checked Then
                .txt予約者氏名.Text = ""
                .txt保険者番号.Text = ""
                .txt被保険者番号.Text = ""
                .txt予約者氏名.ForeColor = Color.Black
                .cmb性別.SelectedIndex = 0
                m利用者リスト.UnSelectRiyosyaList()
            Else
                Call Run.クライアントClass_Invokeカテゴリ別共通リスト_表示()
            End If
            InvokeScreen2Data()

        End With

    End Sub

    ''' <summary>
    ''' Called once from 初期表示処理 after the initial values are in place. Calling it again would attach
    ''' every handler a second time.
    ''' </summary>
    Private Sub AddHandler_Sub()

        With クライアントForm

            AddHandler .dateカレンダー_開始日._MyClick, AddressOf クライアントForm_Clickカレンダー_開始日
            AddHandler .dateカレンダー_終了日._MyClick, AddressOf クライアントForm_Clickカレンダー_終了日

            AddHandler .dateカレンダー_終了日._My前月ボタン_Clicking, AddressOf クライアントForm_前月Click直前_カレンダー_終了日
            AddHandler .dateカレンダー_終了日._My前年ボタン_Clicking, AddressOf クライアントForm_前年Click直前_カレンダー_終了日

            AddHandler .txt予約者氏名.TextChanged, AddressOf クライアントForm_Change予約者氏名

            AddHandler .chk氏名を直接入力.CheckedChanged, AddressOf クライアントForm_click氏名を直接入力

            AddHandler .cmb性別.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .txt保険者番号.TextChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .txt被保険者番号.TextChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .chk予約確定.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .btn退所日の設定.Click, AddressOf クライアントForm_btn退所日を設定Click
            AddHandler .chk令和元年9月以前を表示_居住.CheckedChanged, AddressOf クライアントForm_chk令和元年9月以前を表示_CheckedChanged

        End With

    End Sub

    ''' <summary>
    ''' OK needs both dates, an end date not before the start (a negative DateDiff in days means the
    ''' end is earlier) and, with direct entry, a name. Delete needs an update key, so it is only
    ''' available for a stored reservation.
    ''' </summary>
    Private Sub setOKボタン_有効()
        Dim isOK有効 As Boolean = True

        With クライアントForm
            Dim a開始日 As DateTime = .dateカレンダー_開始日._Myクリック年月日
            Dim a終了日 As DateTime = .dateカレンダー_終了日._Myクリック年月日

            If mAdo.isNullDate(a開始日) Then
                isOK有効 = False

            End If
            If mAdo.isNullDate(a終了日) Then
                isOK有効 = False

            End If

            If isOK有効 Then
                If 0 > DateDiff(DateInterval.Day, a開始日, a終了日) Then
                    isOK有効 = False
                End If

            End If

            If .chk氏名を直接入力.Checked Then
                If "" = .txt予約者氏名.Text Then
                    isOK有効 = False
                End If
            End If

            .btnOK.Enabled = isOK有効

            .btn削除.Enabled = Not "" = mData.更新キー

        End With
    End Sub

    ''' <summary>
    ''' Runs before a user-list selection takes effect and cancels it through isCancel. A new
    ''' reservation needs a user found in the cache, and a reservation with a fixed user cannot
    ''' change user. Once a start date is clicked, the user must be a 高齢者住宅版 resident. After the
    ''' first click, replacing an already chosen user asks for confirmation because services are
    ''' reset to their defaults.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)


        Dim aCash_Riyosya As cCashRiyosya = mCashManager.Get利用者情報(m利用者リスト.クリックされようとしているFK_利用者)

        '新規追加時は、複数の利用者を選択してOK

        If "" = m初期状態のFK_利用者 Then
            If "" = aCash_Riyosya.PK_Key Then
                MsgBox("利用者を特定できません - " & m利用者リスト.クリックされようとしているFK_利用者)

                isCancel = True
                Return

            Else
            End If
        Else
            If "" <> m初期状態のFK_利用者 Then
                MsgBox("利用者の変更はできません")
                isCancel = True

            End If

        End If


        If mAdo.isNullDate(クライアントForm.dateカレンダー_開始日._Myクリック年月日) = False Then
            Dim aHokensyo As cCashHokensyo = aCash_Riyosya.GetHokensyoInf(クライアントForm.dateカレンダー_開始日._Myクリック年月日, False, "")

            If aCash_Riyosya.Is高齢者住宅版_入居の利用者 Then

            Else
                MsgBox(aCash_Riyosya.simei & " さんは、居住している利用者ではありません。")
                isCancel = True

            End If
        End If


        If isCancel = False Then


            If Not mData Is Nothing AndAlso Not "" = mData.FK_利用者 Then
                If mIs始めての利用者リストクリック = False Then
                    '加算処理を行っている場合は、確認を行う
                    If MsgBox("利用者を切り替えると、加算や付帯サービスの状態がデフォルトに戻ります。" _
                            & vbCr & "続行しますか？" _
                            , MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        isCancel = True
                        Return

                    End If
                End If

            End If

            ' Reached only when the click was accepted, so later user switches will ask for
            ' confirmation.
            mIs始めての利用者リストクリック = False

        End If


    End Sub


    '---------------------------------------------------------
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
        '戻り値はダミー
        '----------------------
        '該当の利用者をデータに保持している場合はTrue

        MyBase.カテゴリ別共通リスト_Click(PK_Key)

        ' Repeated clicks on the same user are ignored. クライアントForm_Change予約者氏名 clears mOld_PK_Key,
        ' so picking the same user again after typing a name still fills the form.
        If mOld_PK_Key = PK_Key Then
            Return
        Else
            mOld_PK_Key = PK_Key
        End If

        ' An unknown key leaves the form untouched. Otherwise the residential group is enabled and
        ' the user's name, insurance numbers and gender are filled in.
        Dim aCash_Riyosya As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        If "" = aCash_Riyosya.PK_Key Then
            Return
        End If

        クライアントForm.GroupBox4.Enabled = True

        With クライアントForm
            show生活介護版の自立用_加算と付帯サービスPanel(aCash_Riyosya.PK_Key)

            ' Setting the name raises TextChanged, and that handler blanks mData.FK_利用者 whenever
            ' the guard is clear. The key is therefore assigned only after the name.
            .txt予約者氏名.Text = aCash_Riyosya.simei

            ' Uses the insurance record valid at the start date, or a far-future lookup when no
            ' start date is set yet. The numbers are filled in only when a 被保険者番号 exists.
            Dim aHokensya As cCashHokensyo = aCash_Riyosya.GetHokensyoInf(mData.開始日, True, "")

            If mAdo.isNullDate(mData.開始日) Then
                aHokensya = aCash_Riyosya.GetHokensyoInf(#12/31/2099#, False, "")
            End If

            mIs開始日での予防利用者 = False
            If Not "" = aHokensya.HihoNo Then
                .txt保険者番号.Text = aHokensya.HokensyaNo
                .txt被保険者番号.Text = aHokensya.HihoNo

                mIs開始日での予防利用者 = aHokensya.IsYobo

            End If

            mData.FK_利用者 = aCash_Riyosya.PK_Key

            ' Gender is matched by substring of the cached text, so any value containing 男 or 女
            ' selects index 1 or 2.
            If InStr(aCash_Riyosya.seibetu, "男") > 0 Then
                .cmb性別.SelectedIndex = 1
            ElseIf InStr(aCash_Riyosya.seibetu, "女") > 0 Then
                .cmb性別.SelectedIndex = 2
            End If

            ' The guard keeps InvokeScreen2Data inert while the direct-entry checkbox handler runs
            ' for this programmatic uncheck.
            mIsScreen2Dataの処理中 = True
            .chk氏名を直接入力.Checked = False
            mIsScreen2Dataの処理中 = False

            ' Passing True reseeds the service defaults into mData for the newly chosen user.
            Call s_加減算設定_入所またはショートステイ_コントロール設定(True)

        End With


        Call set予約_終了日()

        Call InvokeScreen2Data()

        '2023/09/19-----------------------------
        Me.画面_base背景.Focus()

    End Sub

    ''' <summary>
    ''' When a radio button becomes checked, a fresh default end date is requested and the end-date
    ''' display and duration are rebuilt before the value is forwarded.
    ''' </summary>
    Private Sub クライアントForm_radio入所またはショートClick(sender As Object, e As EventArgs)
        Dim aRad As RadioButton = CType(sender, RadioButton)

        If aRad.Checked Then

            mIs退所日_デフォルト設定 = True
            Call s_show退所日カレンダーなどの設定_非設定()
            Call show開始_終了日_期間()

        End If

        Call クライアントForm_Value_Changed(sender, e)
    End Sub

    ''' <summary>
    ''' Acts only in residential mode. It saves the guard, raises it while the end-date calendar and
    ''' period labels are rebuilt, then restores the saved value instead of clearing it, so an outer
    ''' caller's guard stays in place.
    ''' </summary>
    Private Sub set予約_終了日()

        If mIsScreen2Dataの処理中 = True Then
            Return
        End If

        Dim isScreen2DataProc As Boolean

        With クライアントForm

                If Is居住モード Then

                    isScreen2DataProc = mIsScreen2Dataの処理中
                    mIsScreen2Dataの処理中 = True

                    '退所していない利用者だった場合は、部屋予約登録時に利用中の部屋の終了日をセットする
                    If Is居住モード Then
                        Call s_show退所日カレンダーなどの設定_非設定()
                    Else
                    End If
                    Call show開始_終了日_期間()

                    mIsScreen2Dataの処理中 = isScreen2DataProc

                End If

        End With


    End Sub


    ''' <summary>
    ''' The clicked date becomes the calendar's default month and day so that it stays shown. The
    ''' period labels are refreshed before the screen is copied into mData.
    ''' </summary>
    Public Sub クライアントForm_Clickカレンダー_開始日(sender As MyCalendar _
                                            , clickDate As DateTime _
                                            , dayList() As Boolean)
        If mIsScreen2Dataの処理中 = True Then
            Return
        End If

        With クライアントForm
            sender._Myデフォルト年月 = clickDate
            sender._Myデフォルト日付 = d日付関係.日付D_Int(clickDate)

            Call show開始_終了日_期間()
        End With


        Call InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' Same as the start-date handler, for the end-date calendar.
    ''' </summary>
    Public Sub クライアントForm_Clickカレンダー_終了日(sender As MyCalendar _
                                            , clickDate As DateTime _
                                            , dayList() As Boolean)
        If mIsScreen2Dataの処理中 = True Then
            Return
        End If

        With クライアントForm
            sender._Myデフォルト年月 = clickDate
            sender._Myデフォルト日付 = d日付関係.日付D_Int(clickDate)

            Call show開始_終了日_期間()

        End With


        Call InvokeScreen2Data()

    End Sub

    ''' <summary>
    ''' Cancels paging the end calendar to a month before the start month. DateSerial accepts month
    ''' 0 and rolls it back to December of the previous year, so paging back from January works. For
    ''' example, with a June start and the end calendar showing June, the target May is earlier, so
    ''' the click is cancelled.
    ''' </summary>
    Private Sub クライアントForm_前月Click直前_カレンダー_終了日(sender As MyCalendar, ByRef isCancel As Boolean)
        With クライアントForm
            Dim a開始月 As DateTime = DateSerial(Year(.dateカレンダー_開始日._Myデフォルト年月), Month(.dateカレンダー_開始日._Myデフォルト年月), 1)
            Dim a終了月 As DateTime = DateSerial(Year(sender._Myデフォルト年月), Month(sender._Myデフォルト年月) - 1, 1)

            If a終了月 < a開始月 Then
                isCancel = True

            End If
        End With

    End Sub

    ''' <summary>
    ''' Same rule for paging back a year: the target month of the previous year must not fall before
    ''' the start month.
    ''' </summary>
    Private Sub クライアントForm_前年Click直前_カレンダー_終了日(sender As MyCalendar, ByRef isCancel As Boolean)

        Dim a開始月 As DateTime


        With クライアントForm

            a開始月 = DateSerial(Year(.dateカレンダー_開始日._Myデフォルト年月), Month(.dateカレンダー_開始日._Myデフォルト年月), 1)

            Dim a終了月 As DateTime = DateSerial(Year(sender._Myデフォルト年月) - 1, Month(sender._Myデフォルト年月), 1)

            If a終了月 < a開始月 Then
                isCancel = True

            End If

        End With

    End Sub


    ''' <summary>
    ''' Toggles whether a leaving date is used. Switching it off resets the end date to the
    ''' open-ended sentinel, and either way a default is requested before the display and OK button
    ''' are rebuilt.
    ''' </summary>
    Private Sub クライアントForm_btn退所日を設定Click(sender As Object, e As EventArgs)
        mIs退所日を設定 = Not mIs退所日を設定

        If mIs退所日を設定 = False Then
            mData.終了日 = m無期限_退所日
        End If

        mIs退所日_デフォルト設定 = True
        Call s_show退所日カレンダーなどの設定_非設定()
        Call show開始_終了日_期間()

        Call setOKボタン_有効()

    End Sub

    ''' <summary>
    ''' Short stays always need an end date, so the toggle is forced on and the button disabled. Any
    ''' end date other than the sentinel also forces it on. When it is on, the calendar is shown
    ''' and, once per request, a default end is seeded: for a short stay the clicked start, then
    ''' mData's start, then today, offset by 7 once a date is found; otherwise today. When it is
    ''' off, the calendar is hidden and the sentinel stored.
    ''' </summary>
    Private Sub s_show退所日カレンダーなどの設定_非設定()
        With クライアントForm

            If mData._pIs利用はショートステイ = True Then
                mIs退所日を設定 = True
                .btn退所日の設定.Enabled = False
            Else
                .btn退所日の設定.Enabled = True
            End If

            If mData.終了日 <> m無期限_退所日 Then
                mIs退所日を設定 = True

            End If

            Dim str終了日を設定 As String = "退所日を設定"
            Dim str終了日を設定なし As String = "退所日の設定なし"


            If mIs退所日を設定 = True Then

                .dateカレンダー_終了日.Visible = mIs退所日を設定
                .btn退所日の設定.Text = IIf(mIs退所日を設定, str終了日を設定なし, str終了日を設定)


                If mIs退所日_デフォルト設定 = True Then

                    mIs退所日_デフォルト設定 = False

                    Dim aDefault終了日 As DateTime = d日付関係.当日(False)

                    If mData._pIs利用はショートステイ Then
                        aDefault終了日 = .dateカレンダー_開始日._Myクリック年月日

                        If mAdo.isNullDate(aDefault終了日) Then
                            aDefault終了日 = mData.開始日

                        End If

                        If mAdo.isNullDate(aDefault終了日) Then
                            aDefault終了日 = d日付関係.当日(False)
                        Else
                            aDefault終了日 = d日付関係.翌日または前日(aDefault終了日, 7)
                        End If
                    Else
                        aDefault終了日 = d日付関係.当日(False)
                    End If

                    .dateカレンダー_終了日._Myデフォルト年月 = aDefault終了日
                    .dateカレンダー_終了日._Myデフォルト日付 = d日付関係.日付D_Int(aDefault終了日)
                    .dateカレンダー_終了日.Refresh()

                    mData.終了日 = aDefault終了日
                End If

            Else
                .btn退所日の設定.Text = str終了日を設定

                .dateカレンダー_終了日.Visible = False
                .dateカレンダー_終了日._Myデフォルト年月 = m無期限_退所日
                .dateカレンダー_終了日._Myデフォルト日付 = d日付関係.日付D_Int(m無期限_退所日)

                mData.終了日 = m無期限_退所日

                .lblDuration.Text = "【 -- 日間】"

            End If
        End With
    End Sub


    ''' <summary>
    ''' Shows both dates in Japanese era form. The duration counts both ends and never goes below 0;
    ''' for example, the 1st to the 7th gives a DateDiff of 6 plus 1, so 7 days. An open-ended
    ''' sentinel end date shows a blank end label and "--".
    ''' </summary>
    Private Sub show開始_終了日_期間()

        Dim a開始日 As DateTime
        Dim a終了日 As DateTime

        With クライアントForm
            a開始日 = .dateカレンダー_開始日._Myクリック年月日
            a終了日 = .dateカレンダー_終了日._Myクリック年月日

            If mAdo.isNullDate(a開始日) = False Then
                .lbl期間_開始日._My文字列 = d日付関係.和暦MD(a開始日, False)
                .lbl期間_開始日.Refresh()

            End If

            If mAdo.isNullDate(a終了日) = False Then
                .lbl期間_終了日._My文字列 = d日付関係.和暦MD(a終了日, False)
                .lbl期間_終了日.Refresh()

            End If
            If Not mAdo.isNullDate(a開始日) _
                AndAlso Not mAdo.isNullDate(a終了日) Then

                Dim lbl_duration As String = "--"
                '2021/10/08
                If m無期限_退所日 <> a終了日 Then
                    lbl_duration = Math.Max(0, DateDiff(DateInterval.Day, a開始日, a終了日) + 1)

                Else
                    .lbl期間_終了日._My文字列 = "  月  日"
                    .lbl期間_終了日.Refresh()
                End If

                .lblDuration.Text = "【 " & lbl_duration & " 日間】"
            End If

            ' Keeps the end calendar hidden whenever the stored end date is the sentinel, even if
            ' an earlier step made it visible.
            If mData.終了日 = m無期限_退所日 Then
                .dateカレンダー_終了日.Visible = False

            End If
        End With
    End Sub

    '---------------------------------------------------------


    Private mOld_PK_Key As String = ""
    ''' <summary>
    ''' Typing a name detaches the reservation from any registered user, and clears the last-clicked
    ''' key so that the same user can be picked again.
    ''' </summary>
    Public Sub クライアントForm_Change予約者氏名(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 = True Then
            Return
        End If

        mData.FK_利用者 = ""
        mOld_PK_Key = ""


        Call クライアントForm_Value_Changed(sender, e)

    End Sub

    ''' <summary>
    ''' Lets the user switch between the two residential lists when the reservation spans both
    ''' periods.
    ''' </summary>
    Public Sub クライアントForm_chk令和元年9月以前を表示_CheckedChanged(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 = True Then
            Return
        End If

        With クライアントForm
            If sender.Equals(.chk令和元年9月以前を表示_居住) Then
                If .chk令和元年9月以前を表示_居住.Checked = True Then
                    Call s_show新旧保険外サービスの切り替え(enum保険外サービス区分.居住サービス, enum新旧表示区分.令和元年9月以前)
                Else
                    Call s_show新旧保険外サービスの切り替え(enum保険外サービス区分.居住サービス, enum新旧表示区分.令和元年10月以降)
                End If
            End If


        End With

    End Sub
    ''' <summary>
    ''' Depth-first search through nested containers, returning the first control whose name
    ''' contains iName (substring, not equality), or Nothing.
    ''' </summary>
    Private Function f_findコントロールByName(i親コンテナ As Control, iName As String) As Control


        For Each wCtl As Control In i親コンテナ.Controls
            If 0 < InStr(wCtl.Name, iName) Then
                Return wCtl

            Else
                If 0 < wCtl.Controls.Count Then
                    Dim wRet As Control = f_findコントロールByName(wCtl, iName)

                    If Not wRet Is Nothing Then
                        Return wRet
                    End If

                End If


            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Ensures the row-changed handlers of both residential lists are attached once, even if the
    ''' method runs again.
    ''' </summary>
    Private mIs付帯サービス_AddHandler済み As Boolean
    Private mCtl As Control
    Private Sub s_付帯サービス_AddHandlerSub()
        With クライアントForm
            If mIs付帯サービス_AddHandler済み = False Then
                mIs付帯サービス_AddHandler済み = True
                AddHandler クライアントForm.My部屋吹き出し_居住サービス一覧リスト1._ev行Changed, AddressOf クライアントForm_My居住サービス一覧リスト_行Changed
                AddHandler クライアントForm.My部屋吹き出し_居住サービス一覧リスト_201910._ev行Changed, AddressOf クライアントForm_My居住サービス一覧リスト_201910_行Changed

            End If

        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the older residential list from the cached service master, skipping 随時 and 不明
    ''' billing units. A row starts checked when its unit is monthly with the
    ''' copy-from-previous-month flag, or daily with the bulk-copy flag. For an existing schedule
    ''' the values stored in mData override this, and defaults are written back into mData only on
    ''' initial display of a new schedule.
    ''' </summary>
    Private Sub s_disp付帯サービス(
                                    is初期表示処理 As Boolean _
                                    , is新規スケジュール As Boolean
                                    )

        With クライアントForm
            Dim awk一覧リスト As My部屋吹き出し_居住サービス一覧リスト = .My部屋吹き出し_居住サービス一覧リスト1

            cデータ_登録_有料サービス.CreateCash(False)
            awk一覧リスト._f_Clear行データ()

            For Each wRec As cデータ_登録_有料サービス In cデータ_登録_有料サービス.SortedArray(
                                                        cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と高齢者住宅 _
                                                    , False
                                                    )
                With wRec
                    If ._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.随時 _
                        OrElse ._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.不明 Then
                        Continue For
                    End If

                    Dim is初期表示 As Boolean = False

                    If ._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                        If .前月から複写の対象とする Then
                            is初期表示 = True
                        End If

                    ElseIf ._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.日単位 Then
                        If .日単位の翌月以降への一括複写対象とする Then
                            is初期表示 = True
                        End If

                    End If

                    Dim i個数 As Integer = 1

                    '2022/10/19
                    Dim i単価 As Integer = IIf(._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.指定 _
                                            , IIf(.初期値あり AndAlso .デフォルト金額 > 0 _
                                                    , .デフォルト金額 _
                                                    , Integer.MinValue _
                                                   ) _
                                            , .金額 _
                                        )

                    If is新規スケジュール Then
                        '返り値として変更されているかも

                    Else
                        Dim strDataItem課金金額 As String = ""
                        Dim strDataItem個数 As String = ""
                        Dim strData個数 As String = ""

                        strData個数 = mData.f_GetString初期値項目(cデータ_予約情報.enum項目ID.居住, .課金コード, strDataItem課金金額, strDataItem個数)

                        ' A nonzero stored quantity marks the row as selected with the stored
                        ' quantity and price; a zero or missing quantity leaves it unselected.
                        If 0 <> fc.ToInt(strData個数, True) Then
                            is初期表示 = True
                            i個数 = fc.ToInt(strData個数, True)
                            i単価 = fc.ToInt(strDataItem課金金額, True)

                        Else
                            is初期表示 = False

                        End If

                    End If

                    ' The guard is raised while the row is added so that the list's row-changed
                    ' event cannot write back into mData, and its previous value is restored
                    ' afterwards.
                    Dim isScreen2DataProc As Boolean = mIsScreen2Dataの処理中
                    mIsScreen2Dataの処理中 = True

                    Dim is翌月分も複写する As Boolean = True
                    Dim is数量固定 As Boolean = (._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.固定)
                    Dim is最終列 As Boolean = True

                    Call awk一覧リスト._f_Add一行(is初期表示 _
                                                     , .課金コード _
                                                     , FCLib.fc.s文字関係.To文字列_半角文字数桁固定(.課金名称, 16, True) _
                                                     , ._p課金単位.ToString _
                                                     , i個数 _
                                                     , is翌月分も複写する _
                                                     , i単価 _
                                                     , is数量固定 _
                                                     , is最終列 _
                                                     )
                    mIsScreen2Dataの処理中 = isScreen2DataProc

                    ' Defaults are seeded only on initial display of a new schedule, and only for
                    ' rows that start checked.
                    If is初期表示処理 Then
                        If is新規スケジュール Then
                            If is初期表示 Then
                                mData.f_Set追加または変更(cデータ_予約情報.enum項目ID.居住, .課金コード _
                                                    , IIf(mAdo.isNullInt(i個数), "0", CStr(i個数)) _
                                                    , IIf(mAdo.isNullInt(i単価), "0", CStr(i単価)) _
                                                    , .課金名称)
                            End If
                        End If
                    End If
                End With
            Next

            Call awk一覧リスト._f_Adjust行数()

        End With

        ' The 201910 list is rebuilt every time alongside the older one, so both stay in step.
        Call s_disp付帯サービス_201910(is初期表示処理, is新規スケジュール)

    End Sub

    'Add By 2019/11/01 一部消費税増税----------------------------------------
    Private Sub s_disp付帯サービス_201910(
                            is初期表示処理 As Boolean _
                            , is新規スケジュール As Boolean)

        ' Same rebuild as s_disp付帯サービス for the 201910 list, which also carries a base (本体) price
        ' and a short tax label. A default amount is accepted when it is nonzero here, whereas the
        ' older list requires it to be above 0.
        With クライアントForm
            Dim awk一覧リスト As My部屋吹き出し_居住サービス一覧リスト_201910 = .My部屋吹き出し_居住サービス一覧リスト_201910

            cデータ_登録_有料サービス_201910.CreateCash(False)
            awk一覧リスト._f_Clear行データ()

            For Each wRec As cデータ_登録_有料サービス_201910 In cデータ_登録_有料サービス_201910.SortedArray(
                                                        cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と高齢者住宅 _
                                                    , False
                                                    )
                With wRec
                    If ._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.随時 _
                        OrElse ._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.不明 Then
                        Continue For
                    End If

                    Dim is初期表示 As Boolean = False

                    If ._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                        If .前月から複写の対象とする Then
                            is初期表示 = True
                        End If

                    ElseIf ._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.日単位 Then
                        If .日単位の翌月以降への一括複写対象とする Then
                            is初期表示 = True
                        End If

                    End If

                    Dim i個数 As Integer = 1

                    '2022/10/19
                    Dim i単価 As Integer = IIf(._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.指定 _
                                            , IIf(.初期値あり AndAlso .デフォルト金額 <> 0 _
                                                    , .デフォルト金額 _
                                                    , Integer.MinValue _
                                                   ) _
                                            , .金額 _
                                        )

                    Dim i単価_本体 As Integer = IIf(._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.指定 _
                                            , IIf(.初期値あり AndAlso .デフォルト金額_本体 <> 0 _
                                                    , .デフォルト金額_本体 _
                                                    , Integer.MinValue _
                                                   ) _
                                            , .金額_本体 _
                                        )

                    ' Shortened tax label shown in the row; see Get税区分_短縮名称.
                    Dim str税区分 As String = Get税区分_短縮名称(.税区分)

                    If is新規スケジュール Then
                        '返り値として変更されているかも

                    Else
                        Dim strDataItem課金金額 As String = ""
                        Dim strDataItem個数 As String = ""
                        Dim strData個数 As String = ""
                        Dim strDataItem課金金額_本体 As String = ""

                        strData個数 = mData.f_GetString初期値項目_201910(cデータ_予約情報.enum項目ID.居住, .課金コード, strDataItem課金金額, strDataItem個数, strDataItem課金金額_本体)

                        If 0 <> fc.ToInt(strData個数, True) Then
                            is初期表示 = True
                            i個数 = fc.ToInt(strData個数, True)

                            ' Only 指定 rows take stored prices; other pricing kinds keep the master
                            ' amounts. A stored empty base price keeps the default base price when
                            ' the master has a nonzero one.
                            If ._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.指定 Then

                                i単価 = fc.ToInt(strDataItem課金金額, True)
                                If strDataItem課金金額_本体 = "" AndAlso .初期値あり AndAlso .デフォルト金額_本体 <> 0 Then
                                    '初期表示の本体単価のまま
                                Else
                                    i単価_本体 = fc.ToInt(strDataItem課金金額_本体, True)
                                End If
                            End If

                        Else
                            is初期表示 = False
                        End If

                    End If

                    Dim isScreen2DataProc As Boolean = mIsScreen2Dataの処理中
                    mIsScreen2Dataの処理中 = True

                    Dim is翌月分も複写する As Boolean = True
                    Dim is数量固定 As Boolean = (._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.固定)
                    Dim is最終列 As Boolean = True

                    Call awk一覧リスト._f_Add一行(is初期表示 _
                                                     , .課金コード _
                                                     , fc.s文字関係.To文字列_半角文字数桁固定(.課金名称, 16, True) _
                                                     , ._p課金単位.ToString _
                                                     , i個数 _
                                                     , is翌月分も複写する _
                                                     , i単価 _
                                                     , is数量固定 _
                                                     , i単価_本体 _
                                                     , str税区分 _
                                                    , is最終列 _
                                                     )
                    mIsScreen2Dataの処理中 = isScreen2DataProc

                    If is初期表示処理 Then
                        If is新規スケジュール Then
                            If is初期表示 Then
                                mData.f_Set追加または変更_201910(cデータ_予約情報.enum項目ID.居住, .課金コード _
                                                    , IIf(mAdo.isNullInt(i個数), "0", CStr(i個数)) _
                                                    , IIf(mAdo.isNullInt(i単価), "0", CStr(i単価)) _
                                                    , .課金名称 _
                                                    , IIf(mAdo.isNullInt(i単価_本体), "0", CStr(i単価_本体)))
                            End If
                        End If
                    End If
                End With
            Next

            Call awk一覧リスト._f_Adjust行数()

        End With


    End Sub

    ''' <summary>
    ''' Writes the changed row back into mData. An unselected row, or one whose quantity is null, is
    ''' written with quantity "0", and a zero return from f_Set追加または変更 raises an assertion naming
    ''' the row.
    ''' </summary>
    Private Sub クライアントForm_My居住サービス一覧リスト_行Changed(sender As Object, e As EventArgs)


        If mIsScreen2Dataの処理中 = True Then
            Return
        End If

        Dim ev As My部屋吹き出し_付帯サービス一覧リスト.EventArgs部屋吹き出し
        ev = CType(e, My部屋吹き出し_付帯サービス一覧リスト.EventArgs部屋吹き出し)

        Dim aRet As Integer
        With クライアントForm.My部屋吹き出し_居住サービス一覧リスト1.Items(ev.int選択行Idx)
            aRet = mData.f_Set追加または変更(cデータ_予約情報.enum項目ID.居住 _
                                                , .Code _
                                                , IIf(.Is選択済み AndAlso Not mAdo.isNullInt(.個数), .個数, "0") _
                                                , IIf(mAdo.isNullInt(.単価), "0", .単価) _
                                                , .名称
                                            )

            Call fc._Assert(0 <> aRet, "居住サービスの登録失敗 - Items(" & ev.int選択行Idx & ") " & .Code & " " & .名称)

        End With

    End Sub


    ''' <summary>
    ''' Same as the older list's handler, but the base price (本体単価) is also passed.
    ''' </summary>
    Private Sub クライアントForm_My居住サービス一覧リスト_201910_行Changed(sender As Object, e As EventArgs)


        If mIsScreen2Dataの処理中 = True Then
            Return
        End If

        Dim ev As My部屋吹き出し_付帯サービス一覧リスト_201910.EventArgs部屋吹き出し
        ev = CType(e, My部屋吹き出し_付帯サービス一覧リスト_201910.EventArgs部屋吹き出し)

        Dim aRet As Integer
        With クライアントForm.My部屋吹き出し_居住サービス一覧リスト_201910.Items(ev.int選択行Idx)
            aRet = mData.f_Set追加または変更_201910(cデータ_予約情報.enum項目ID.居住 _
                                                , .Code _
                                                , IIf(.Is選択済み AndAlso Not mAdo.isNullInt(.個数), .個数, "0") _
                                                , IIf(mAdo.isNullInt(.単価), "0", .単価) _
                                                , .名称 _
                                                , IIf(mAdo.isNullInt(.本体単価), "0", .本体単価)
                                            )

            Call fc._Assert(0 <> aRet, "居住サービスの登録失敗 - Items(" & ev.int選択行Idx & ") " & .Code & " " & .名称)

        End With

    End Sub


    Private Sub s_data2screen_介護保険加減算()


    End Sub

    ''' <summary>
    ''' Recursively wires every leaf CheckBox, RadioButton and ComboBox to the shared value handler.
    ''' Containers are only descended into and get no handler themselves.
    ''' </summary>
    Private Sub s_加減算_AddHandlerSub(i親コンテナ As Control)

        With クライアントForm
            For Each wCtl As Control In i親コンテナ.Controls

                If 0 < wCtl.Controls.Count Then
                    Call s_加減算_AddHandlerSub(wCtl)
                Else
                    If TypeOf wCtl Is CheckBox Then
                        AddHandler CType(wCtl, CheckBox).CheckedChanged, AddressOf クライアントForm_Value_Changed
                    ElseIf TypeOf wCtl Is RadioButton Then
                        AddHandler CType(wCtl, RadioButton).CheckedChanged, AddressOf クライアントForm_Value_Changed
                    ElseIf TypeOf wCtl Is ComboBox Then
                        AddHandler CType(wCtl, ComboBox).SelectedIndexChanged, AddressOf クライアントForm_Value_Changed

                    End If
                End If
            Next

        End With
    End Sub


    Private Sub s_initCombo(i親コンテナ As Control)


    End Sub


    Private Function f_convertコントロール名称(iCtl As Control) As String

        Return iCtl.Text

    End Function

    ''' <summary>
    ''' Rebuilds both residential lists with the guard raised. It seeds defaults when asked or when
    ''' mIs旧バージョンの部屋情報 is set, and treats the schedule as new in 新規作成 mode or under that same flag.
    ''' The guard is cleared afterwards, not restored to its earlier value.
    ''' </summary>
    Private Sub s_加減算設定_入所またはショートステイ_コントロール設定(is初期値情報からデフォルト表示する As Boolean)
        mIsScreen2Dataの処理中 = True

        Call s_disp付帯サービス(is初期値情報からデフォルト表示する _
                                OrElse mIs旧バージョンの部屋情報 = True _
                                , enスケジュールの登録方法 = enumスケジュールの登録方法.新規作成 _
                                OrElse mIs旧バージョンの部屋情報 = True _
                                )

        mIsScreen2Dataの処理中 = False


    End Sub

    Private Sub s_コントロール状態変更_Enabledのみ設定(i親コンテナ As Control, is予防 As Boolean)

    End Sub


    '2019/12/04-------------------
    Private Sub s_show新旧保険外サービスの表示()
        ' Decides which periods the clicked dates cover: an end before the boundary month (and not
        ' the sentinel) means only the earlier period, and a start on or after it means only the
        ' later one. For example, a start before the boundary with an open-ended end sets neither,
        ' so both periods apply and the choice checkbox is shown. The method returns early when
        ' nothing changed, but always re-runs while both stored flags are False.
        With クライアントForm
            Dim aIs令和10月以降 As Boolean = False
            Dim aIs令和9月以前 As Boolean = False
            Dim a利用開始日 As DateTime = .dateカレンダー_開始日._Myクリック年月日
            Dim a利用終了日 As DateTime = .dateカレンダー_終了日._Myクリック年月日

            If a利用終了日 <> m無期限_退所日 Then
                If a利用終了日 < d日付関係.月初(201910) Then
                    aIs令和9月以前 = True

                End If

            End If

            If a利用開始日 >= d日付関係.月初(201910) Then
                aIs令和10月以降 = True

            End If

            If mIs令和元年9月以前なし = False AndAlso mIs令和元年10月以降なし = False Then
                '初回は必ず処理する

            ElseIf mIs令和元年9月以前なし = aIs令和10月以降 AndAlso mIs令和元年10月以降なし = aIs令和9月以前 Then
                Exit Sub
            End If

            mIs令和元年9月以前なし = aIs令和10月以降
            mIs令和元年10月以降なし = aIs令和9月以前

            ' The 201910 list is placed over the older list with the same position and size, so
            ' switching periods only toggles its visibility.
            .My部屋吹き出し_居住サービス一覧リスト_201910.Visible = False

            .My部屋吹き出し_居住サービス一覧リスト_201910.Location = .My部屋吹き出し_居住サービス一覧リスト1.Location
            .My部屋吹き出し_居住サービス一覧リスト_201910.Width = .My部屋吹き出し_居住サービス一覧リスト1.Width
            .My部屋吹き出し_居住サービス一覧リスト_201910.Height = .My部屋吹き出し_居住サービス一覧リスト1.Height

            If mIs令和元年10月以降なし = True OrElse mIs令和元年9月以前なし = True Then
                .chk令和元年9月以前を表示_居住.Visible = False

                If mIs令和元年10月以降なし = True Then
                    Call s_show新旧保険外サービスの切り替え(enum保険外サービス区分.居住サービス, enum新旧表示区分.令和元年9月以前)
                Else
                    Call s_show新旧保険外サービスの切り替え(enum保険外サービス区分.居住サービス, enum新旧表示区分.令和元年10月以降)
                End If

            Else
                .chk令和元年9月以前を表示_居住.Visible = True

                If .chk令和元年9月以前を表示_居住.Checked = True Then
                    Call s_show新旧保険外サービスの切り替え(enum保険外サービス区分.居住サービス, enum新旧表示区分.令和元年9月以前)
                Else
                    Call s_show新旧保険外サービスの切り替え(enum保険外サービス区分.居住サービス, enum新旧表示区分.令和元年10月以降)
                End If

            End If
        End With


    End Sub
    ''' <summary>
    ''' Clears the guard on entry, so handlers are live again after this returns even when it is
    ''' called from inside InvokeScreen2Data. Showing the later period makes the 201910 list visible
    ''' over the older one with a base-price caption; the earlier period hides it and shows the
    ''' tax-inclusive caption. The older list itself is never hidden here.
    ''' </summary>
    Private Sub s_show新旧保険外サービスの切り替え(iサービス区分 As enum保険外サービス区分, i新旧表示区分 As enum新旧表示区分)

        mIsScreen2Dataの処理中 = False

        With クライアントForm
            If i新旧表示区分 = enum新旧表示区分.令和元年10月以降 Then
                If iサービス区分 = enum保険外サービス区分.指定なし _
                  OrElse iサービス区分 = enum保険外サービス区分.居住サービス Then

                    .My部屋吹き出し_居住サービス一覧リスト_201910.Visible = True

                    .lbl金額表示_居住.Text = mConst金額表示_本体
                End If

            Else        '消費税8%時代

                If iサービス区分 = enum保険外サービス区分.指定なし _
                    OrElse iサービス区分 = enum保険外サービス区分.居住サービス Then

                    .lbl金額表示_居住.Text = mConst金額表示_税込み

                    .My部屋吹き出し_居住サービス一覧リスト_201910.Visible = False

                End If
            End If

        End With


    End Sub

    ''' <summary>
    ''' Any value other than 課税, 軽減税率 or 対象外, including an empty string, is shown as 非.
    ''' </summary>
    Private Function Get税区分_短縮名称(i税区分 As String) As String


        If i税区分 = "課税" Then
            Return "課"
        ElseIf i税区分 = "軽減税率" Then
            Return "軽"
        ElseIf i税区分 = "対象外" Then
            Return "－"
        Else
            Return "非"
        End If

    End Function

End Class
