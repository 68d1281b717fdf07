' Base class for the balloon pop-up screens that edit one schedule entry and its billing add-ons.
' Subclasses supply their controls through the abstract and overridable 画面_ properties, and
' InitContorols wires whichever of them are not Nothing, so one setup routine serves every service
' type. InitContorols reads the data object through Getデータ_基本, which must already be a
' c吹き出し_データ_共通. Weekly balloons then call InitControls_週間 to swap the calendar for weekday
' buttons. _DisableControlEvent and _EnableControlEvent must be called in matched pairs around
' code that writes to controls, and the public 加算_ fields carry the chosen add-on values as text.
Imports FCLib

Partial Public MustInherit Class c吹き出し_画面_共通 : Inherits c画面_基本

    ' The on/off words the balloon controllers write for their Boolean flags.
    Protected Const 有効 As Boolean = True
    Protected Const 無効 As Boolean = False

    '----------------------------------------------------
    '-- データ⇒画面 へ反映中 ?
    '--  スケジュールをすべて探しているときは、制御の必要なし。
    '----------------------------------------------------
    ''' <summary>
    ''' Holds the IsScreen2Dataの処理中 values saved by _DisableControlEvent. It is created lazily
    ''' by whichever of the two methods runs first.
    ''' </summary>
    Private mStackScreenEventFlag As Stack(Of Boolean)

    ''' <summary>
    ''' Undoes the most recent _DisableControlEvent by popping the value it saved, so nested pairs
    ''' unwind in LIFO order. Example: the flag is False; Disable pushes False and sets True; a
    ''' second Disable pushes True; the first Enable pops True, so events stay suppressed; the
    ''' second Enable pops False.
    ''' </summary>
    Public Sub _EnableControlEvent()
        ' The stack is created here as well, so an Enable that comes before any Disable does not
        ' fail on Nothing.
        If mStackScreenEventFlag Is Nothing Then
            mStackScreenEventFlag = New Stack(Of Boolean)
        Else
        End If
        If 0 < mStackScreenEventFlag.Count Then
            '前の状態に戻す
            IsScreen2Dataの処理中 = mStackScreenEventFlag.Pop
        Else
            ' With nothing saved, an extra Enable turns suppression off rather than leaving the
            ' previous value in place.
            IsScreen2Dataの処理中 = False
        End If
    End Sub
    ''' <summary>
    ''' Suppresses control events while data is written to the screen, and remembers the earlier
    ''' state so the matching Enable can restore it.
    ''' </summary>
    Public Sub _DisableControlEvent()
        If mStackScreenEventFlag Is Nothing Then
            mStackScreenEventFlag = New Stack(Of Boolean)

        Else
        End If
        ' The current value is pushed before it is overwritten; otherwise the matching Enable
        ' would only ever restore True.
        mStackScreenEventFlag.Push(IsScreen2Dataの処理中)
        '一時的にイベントOFF
        IsScreen2Dataの処理中 = True
    End Sub

    '----------------------------------------------------
    '-- 初期表示_共通処理中のため事業所デフォルトをセットしない
    '--  初期表示_共通処理中は、事業所デフォルトをセットするとスケジュール時間が更新されてしまうため、
    '--  初期表示_共通処理中は、事業所デフォルトをセットしない
    '----------------------------------------------------
    Private mIs初期表示_共通処理中のため事業所デフォルトをセットしない As Boolean

    '----------------------------------------------------
    '-- Is自社スケジュール
    '--  「サービス種類」列で、["自社"]なら true
    '----------------------------------------------------
    Public Is自社スケジュール As Boolean
    Public Is医療訪問看護処理中 As Boolean

    Public 医療_エラー情報 As String


    '. ------------------------------------------------
    '. 一括クリックして加算チェック項目 の値
    '. ------------------------------------------------
    '----------------------------------------------------
    '-- 加算_介護職員処遇改善加算
    '
    '       "", "Ⅰ", "Ⅱ", "Ⅲ", "Ⅳ", "Ⅴ"
    '----------------------------------------------------
    Public 加算_介護職員処遇改善加算 As String

    Public 加算_同一建物居住減算 As Boolean '⇒ 同一建物 2軒目への請求時
    ''' <summary>
    ''' Unlike the neighbouring add-on fields, this one is an enum rather than a string.
    ''' </summary>
    Public 加算_通所_送迎減算 As en.送迎減算

    Public 加算_選択的サービス複数実施加算 As String

    '----------------------------------------------------
    '-- 加算_サービス提供体制強化
    '       "", "Ⅰイ"...
    '----------------------------------------------------
    Public 加算_サービス提供体制強化 As String

    ''' <summary>
    ''' These add-on fields, like most of the 加算_ fields here, hold the selection as text; the
    ''' example values in the comments above show that an empty string is one of the choices.
    ''' </summary>
    Public 加算_中山間地域事業所 As String
    Public 加算_中山間地域利用者 As String
    Public 加算_若年性認知症利用者加算 As String

    Public 減算_減算指定 As String

    '----------------------------------------------------
    '-- 短期
    '----------------------------------------------------
    Public 加算_短期_居住の種類 As String

    Public 加算_短期_送迎 As String
    Public 加算_短期_療養食 As String
    Public 加算_短期_30日超 As String
    Public 加算_短期_ユニットケア未整備 As String
    Public 加算_短期_緊急短期入所ネットワーク As String
    Public 加算_短期_認知症緊急対応 As String
    Public 加算_短期_夜勤職員の勤務条件 As String
    Public 加算_短期_夜勤職員配置 As String
    Public 加算_短期_日帰りショート As String
    Public 加算_短期_認知症専門ケア加算 As String
    Public 加算_短期_重度認知症疾患療養体制加算 As String
    Public 加算_生活機能向上連携加算 As String
    Public 加算_栄養スクリーニング加算 As String

    Public 加算_同一建物居住減算_20人以上Or50人以上 As String
    Public 加算_生活相談員配置等加算 As String
    Public 加算_ADL維持等加算 As String
    Public 加算_介護職員等特定処遇改善加算 As String

    '----------------------------------------------------
    '-- 各項目を確認するためのリスト
    '----------------------------------------------------



    Public タイトル_サービスコードと名称 As String

    ''' <summary>
    ''' Created at run time in InitContorols rather than by the designer, and placed at the same
    ''' position as 画面_lblMsg.
    ''' </summary>
    Private mLblサービスコードと名称 As System.Windows.Forms.Label

    Public 時間数 As Integer  ' 1:15分間隔、2:30分間隔....
    Public 日数 As Integer    '１ヶ月モードのときのみ使われる

    Public _入力中_開始時間, _入力中_終了時間 As Date
    ''' <summary>
    ''' Gives the earliest selected day of the calendar within its default year-month. Days are
    ''' scanned from 1 to 31 and the first selected one wins: with days 5 and 12 selected, the
    ''' result is day 5. Because Date is a value type, Return Nothing gives the default Date when
    ''' there is no calendar or no day is selected.
    ''' </summary>
    Public ReadOnly Property _入力中_開始日付() As Date
        Get
            If Me.画面_dateカレンダー Is Nothing Then Return Nothing
            ' _My選択日リスト is indexed by day number, which is why the loop starts at 1 and not 0.
            For i = 1 To 31
                If Me.画面_dateカレンダー._My選択日リスト(i) Then
                    Return FCLib.fc.d日付関係.西暦YMD_Date日指定(Me.画面_dateカレンダー._Myデフォルト年月, i)
                Else
                End If
            Next i
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Shared, so it depends only on the active tab in Run.MinorNo and not on any balloon instance.
    ''' It is true only on the monthly personal plan tab.
    ''' </summary>
    Public Shared ReadOnly Property _Is予定() As Boolean
        Get
            Return Run.MinorNo = en.タブシート_番号.予定管理_月間個人予定
        End Get
    End Property
    ''' <summary>
    ''' True only on the monthly personal actuals tab. Both this and _Is予定 are false on other tabs,
    ''' such as アサインPro actuals.
    ''' </summary>
    Public Shared ReadOnly Property _Is実績() As Boolean
        Get
            Return Run.MinorNo = en.タブシート_番号.実績管理_月間個人実績
        End Get
    End Property

    '-- ツールチップ 座標XY -------------
    Private mToolTipXY As Point

    ''' <summary>
    ''' Each of these three accessors casts the base data object to c吹き出し_データ_共通, so a data object
    ''' of any other class raises a cast error here. All of them read from the same object.
    ''' </summary>
    Public Function スケジュール_請求_基本() As c請求_基本
        Return CType(Getデータ_基本(), c吹き出し_データ_共通).スケジュールデータ
    End Function
    Public Function 請求_利用者情報() As c請求_利用者情報
        Return CType(Getデータ_基本(), c吹き出し_データ_共通).請求_利用者情報
    End Function
    Public Function 医療_請求_利用者情報() As c医療_請求_利用者情報
        Return CType(Getデータ_基本(), c吹き出し_データ_共通).医療_請求_利用者情報
    End Function

    ''' <summary>
    ''' One-time setup shared by every balloon. It hides the title label, adds a code-and-name label
    ''' behind the message line, hooks events for the controls the subclass provides, sets up the
    ''' daily-split combos and the add-on options that depend on the billing month, and finally
    ''' clips the form to a rounded outline.
    ''' </summary>
    Public Sub InitContorols()

        Me.画面_lblサービス種類タイトル.Visible = False
        Me.画面_lblMsg.Text = ""
        Me.画面_lblMsg.AutoSize = True
        mLblサービスコードと名称 = New Label
        ' The label is added to the message label's parent so both use the same coordinate space
        ' and sit on top of each other.
        Me.画面_lblMsg.Parent.Controls.Add(mLblサービスコードと名称)
        With mLblサービスコードと名称
            .BackColor = System.Drawing.Color.Gainsboro
            .Left = 画面_lblMsg.Left
            .Top = 画面_lblMsg.Top
            .TextAlign = ContentAlignment.MiddleLeft
            .AutoSize = True
            .BringToFront()
        End With
        ' The message label is brought forward last, so it stays above the new label.
        Me.画面_lblMsg.BringToFront()

        Me.画面_lbl単位数.Text = ""
        ' AddHandler adds another subscription each time it runs, so running this setup twice
        ' would make every click run its handler twice.
        AddHandler Me.画面_OK_ボタン.Click, AddressOf Me.btnOK_Click
        AddHandler Me.画面_Cancel_ボタン.Click, AddressOf Me.btnCancel_Click
        AddHandler Me.画面_削除_ボタン.Click, AddressOf Me.btn削除_Click
        AddHandler Me.画面_base背景.Paint, AddressOf Me.base背景_Paint
        AddHandler Me.画面_picタイトル.Paint, AddressOf Me.picタイトル_Paint
        AddHandler Me.画面_picタイトル.MouseDown, AddressOf Me.picタイトル_MouseDown
        AddHandler Me.画面_picタイトル.MouseMove, AddressOf Me.picタイトル_MouseMove
        AddHandler Me.画面_picタイトル.MouseUp, AddressOf Me.picタイトル_MouseUp
        ' The calendar raises _MyClicking before a day's selection changes and _MyClick after it,
        ' and each gets its own handler.
        AddHandler Me.画面_dateカレンダー._MyClicking, AddressOf Me.クライアントForm_Clickカレンダー日付_クリック前
        AddHandler Me.画面_dateカレンダー._MyClick, AddressOf Me.クライアントForm_Clickカレンダー日付

        ' Several days can be selected at once, which is why _入力中_開始日付 has to search for the first
        ' selected day.
        Me.画面_dateカレンダー._MyIs日付複数選択可 = True

        ' Only the start-time control is tested for Nothing; a subclass that supplies it is
        ' expected to supply the end-time control as well, because both are hooked to the same
        ' handler.
        If Me.画面_text開始時間 Is Nothing = False Then
            AddHandler Me.画面_text開始時間.TextBox1.TextChanged, AddressOf Me.クライアントForm_XX_時間_TextChanged
            AddHandler Me.画面_text終了時間.TextBox1.TextChanged, AddressOf Me.クライアントForm_XX_時間_TextChanged
        End If
        ' The wording of the prompt depends on the concrete subclass: the uninsured-service
        ' balloon asks for a service instead of a provider.
        If TypeOf Me Is FirstCareV5.c吹き出し_月間_99_保険外 Then
            Me.画面_lbl事業所名称.Text = "保険外サービス情報をお選びください"
        Else
            Me.画面_lbl事業所名称.Text = "事業所リストからお選びください"
        End If
        AddHandler Me.画面_lbl事業所名称.MouseMove, AddressOf lbl事業所名称_MouseMove
        AddHandler Me.画面_lbl事業所名称.MouseLeave, AddressOf lbl事業所名称_MouseLeave
        ' As with the time controls, only the first radio button is tested, and both are hooked to
        ' one handler.
        If Me.画面_給付単位_１ヶ月 Is Nothing = False Then
            AddHandler Me.画面_給付単位_１ヶ月.CheckedChanged, AddressOf Me.クライアントForm_radio給付単位_Changed
            AddHandler Me.画面_給付単位_日割り.CheckedChanged, AddressOf Me.クライアントForm_radio給付単位_Changed
        End If
        ' Both combos start from the same date: the schedule's service start, or, when that is a
        ' null date, the globally selected target date.
        If Me.画面_cmb日割_開始日 Is Nothing = False Then
            AddHandler Me.画面_cmb日割_開始日.SelectedIndexChanged, AddressOf Me.クライアントForm_日割期間_SelectedChanged
            AddHandler Me.画面_cmb日割_終了日.SelectedIndexChanged, AddressOf Me.クライアントForm_日割期間_SelectedChanged

            Dim d开始 As System.DateTime = スケジュール_請求_基本.サービス開始_日時
            ' The start is converted to a year-month-day string and back before the null test, so
            ' only its date part is checked.
            If mAdo.isNullDate(DateJp.CDate(fc.d日付関係.西暦YMD(d开始))) = True Then
                d开始 = mFirstCare_共通情報.Selected対象年月日
            End If
            InitCombo日割(Me.画面_cmb日割_開始日, d开始)
            InitCombo日割(Me.画面_cmb日割_終了日, d开始)

        End If

        ' When a subclass overrides this panel, its first child control must be a Label, because
        ' it is cast directly.
        If Me.画面_事業所提供地域 Is Nothing = False Then
            Me.画面_事業所提供地域.BackColor = System.Drawing.Color.Gainsboro
            CType(Me.画面_事業所提供地域.Controls(0), Label).Text = ""
            AddHandler CType(Me.画面_事業所提供地域.Controls(0), Label).MouseMove, AddressOf lbl事業所提供地域_MouseMove
            AddHandler CType(Me.画面_事業所提供地域.Controls(0), Label).MouseLeave, AddressOf lbl事業所提供地域_MouseLeave
        End If

        ' The billing month is turned into a yyyymm integer, so a plain numeric comparison orders
        ' months correctly. This option is shown only for months at or after the fixed threshold.
        If Me.画面_介護職員処遇改善加算_Ⅴ Is Nothing = False Then
            Me.画面_介護職員処遇改善加算_Ⅴ.Visible = fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初) >= 201704
        End If
        If Me.画面_btn短期系_療養食加算回数設定 Is Nothing = False Then
            AddHandler Me.画面_btn短期系_療養食加算回数設定.Click, AddressOf btn短期系_療養食加算回数設定_Click
        End If
        If Me.画面_栄養スクリーニング前回算定年月 Is Nothing = False Then
            Me.画面_栄養スクリーニング前回算定年月.Text = ""
        End If
        If Me.画面_介護職員等特定処遇改善加算 Is Nothing = False Then
            ' Outside the アサインPro actuals tab, this panel is enabled only for billing months at or
            ' after its yyyymm threshold; on that tab its Enabled state is left unchanged.
            If Run.MinorNo <> en.タブシート_番号.実績管理_アサインPro実績 Then
                '　アサインProでは制御しない
                Me.画面_介護職員等特定処遇改善加算.Enabled = fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初) >= 201910
            End If
        End If

        ' mArcSize has to be set before the outline is built, because make吹き出し輪郭 uses it;
        ' base背景_Paint uses the same value later.
        Dim frm As Form = Me.Getフォーム_クライアント()
        mArcSize = 10 '輪郭部分の大きさ
        Dim rPath As System.Drawing.Drawing2D.GraphicsPath = _
            Me.make吹き出し輪郭(0, 0, frm.Width, frm.Height)
        Dim rgn As Region = New Region(rPath)
        ' The form is clipped to the rounded outline built from its full width and height, so its
        ' corners become transparent.
        frm.Region = rgn

        '後始末
        ' Only the path: the form keeps the region it was given and clips each paint to it (under
        ' Mono a disposed region ended the first paint of every balloon).
        rPath.Dispose()

    End Sub

    ''' <summary>
    ''' Turns a monthly balloon into a weekly one. It hides the calendar, disables the monthly and
    ''' daily-split controls the subclass provides, and puts seven weekday toggle buttons where the
    ''' calendar was.
    ''' </summary>
    Public Sub InitControls_週間()
        ' 曜日 ボタン
        ' (「曜日」ボタンは、吹き出しを呼ぶボタンとも連動)
        '週間カレンダー表示版のみ有効
        Me.画面_dateカレンダー.Visible = False
        If Me.画面_給付単位_１ヶ月 Is Nothing = False Then
            Me.画面_給付単位_１ヶ月.Enabled = False
        End If
        If Me.画面_給付単位_日割り Is Nothing = False Then
            Me.画面_給付単位_日割り.Enabled = False
        End If
        If Me.画面_cmb日割_開始日 Is Nothing = False Then
            Me.画面_cmb日割_開始日.Enabled = False
        End If
        If Me.画面_cmb日割_終了日 Is Nothing = False Then
            Me.画面_cmb日割_終了日.Enabled = False
        End If
        ' The buttons start 3 px right of the calendar and are 21 px square, placed edge to edge:
        ' Monday at left+3, Tuesday at left+24, up to Sunday at left+129, making a row 147 px
        ' wide.
        Dim left = Me.画面_dateカレンダー.Left + 3
        Dim top = Me.画面_dateカレンダー.Top
        Dim size = 21
        Dim buf As MyButton
        For i = 1 To 7
            buf = New MyButton
            ' 画面_曜日ボタン must already be sized to take index 7 before this runs, because the loop
            ' writes indexes 1 to 7.
            Me.画面_曜日ボタン(i) = buf
            With buf
                .Name = "btn曜日" & i
                ._MyIs選択状態 = False
                ' Mid counts from 1, so i picks the i-th weekday character: i=6 gives 土, shown in
                ' blue, and i=7 gives 日, shown in red.
                ._My文字列 = Mid("月火水木金土日", i, 1)
                If "土" = ._My文字列 Then
                    ._My通常_文字色 = System.Drawing.Color.Blue
                ElseIf "日" = ._My文字列 Then
                    ._My通常_文字色 = System.Drawing.Color.Red
                End If
                ._My通常_表面色 = Color.FromArgb(230, 230, 230)
                ._My通常_左上枠色 = Color.FromArgb(255, 255, 255)
                ._My通常_右下枠色 = Color.FromArgb(128, 128, 128)
                ._Myボタンタイプ = FCLib.en.ButtonType.質の高いフラット
                .Top = top
                .Left = left
                .Width = size
                .Height = size
                left = left + size
            End With
            Me.画面_dateカレンダー.Parent.Controls.Add(buf)
            buf.BringToFront()
            ' Selecting and deselecting a button both go to btn曜日_Click, so that handler has to
            ' read the button's state to tell the two apart.
            AddHandler buf._MyClick, AddressOf Me.btn曜日_Click
            AddHandler buf._MyUnClick, AddressOf Me.btn曜日_Click
        Next
    End Sub

    ''' <summary>
    ''' When either the combined-service or the small-scale multifunction edition is authenticated,
    ''' the earlier-admission and later-discharge check boxes and their panels are laid out in one
    ''' row where the hidden period panel is; otherwise all four are hidden.
    ''' </summary>
    Public Sub InitControls_小規模系短期利用(ByVal f小規模系短期利用 As f吹き出し_79_看護小規模多機能_短期利用)
        With f小規模系短期利用

            If fc_.Is複合型サービス版_認証済み OrElse FCLib.fc.Is小規模多機能版_認証済み Then

                ' Each panel is placed directly after its check box and 2 px higher, and the
                ' discharge pair starts 12 px after the admission panel, so each item's position
                ' depends on the width of the one before it.
                .chk前月以前の入所日.Location = New Point(.pnl期間_非表示中.Left - 6, .pnl期間_非表示中.Top + 0)
                .panel前月以前の入所日.Location = New Point(.chk前月以前の入所日.Left + .chk前月以前の入所日.Width + 0, .chk前月以前の入所日.Top - 2)

                .chk翌月以降の退所日.Location = New Point(.panel前月以前の入所日.Left + .panel前月以前の入所日.Width + 12, .chk前月以前の入所日.Top)
                .panel翌月以降の退所日.Location = New Point(.chk翌月以降の退所日.Left + .chk翌月以降の退所日.Width + 0, .panel前月以前の入所日.Top)
            Else
                .chk前月以前の入所日.Visible = False
                .panel前月以前の入所日.Visible = False
                .chk翌月以降の退所日.Visible = False
                .panel翌月以降の退所日.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Corner size of the rounded outline in pixels; InitContorols sets it to 10 before the first
    ''' use.
    ''' </summary>
    Private mArcSize As Integer '輪郭部分の大きさ

    ''' <summary>
    ''' Builds a rounded rectangle from four quarter-circle arcs; GraphicsPath joins consecutive
    ''' arcs with straight edges and CloseFigure adds the last edge. The width and height arguments
    ''' act as the right and bottom coordinates: adding mArcSize to height and then subtracting it
    ''' twice puts the bottom arcs between height-mArcSize and height. For a 200x100 form with arcs
    ''' of 10, the top arcs cover y 0 to 10, the bottom arcs y 90 to 100, and the right arcs x 190
    ''' to 200.
    ''' </summary>
    Private Function make吹き出し輪郭( _
        ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer) _
        As System.Drawing.Drawing2D.GraphicsPath

        Dim path As New System.Drawing.Drawing2D.GraphicsPath()
        '高さを調整
        height += mArcSize
        path.StartFigure()
        '輪郭を作成
        path.AddArc(New Rectangle(left, top, mArcSize, mArcSize), 180, 90)
        path.AddArc(New Rectangle(width - mArcSize, top, mArcSize, mArcSize), -90, 90)
        path.AddArc(New Rectangle(width - mArcSize, height - mArcSize - mArcSize, mArcSize, mArcSize), 0, 90)
        path.AddArc(New Rectangle(left, height - mArcSize - mArcSize, mArcSize, mArcSize), 90, 90)

        path.CloseFigure()
        Return path
    End Function
    ''' <summary>
    ''' Draws the same outline as the form's clip region, moved 1 px inward: with left 1, top 1 and
    ''' right and bottom at size minus 2, the 1 px black pen stays inside the visible area. The path
    ''' is rebuilt and disposed on each paint.
    ''' </summary>
    Private Sub base背景_Paint(sender As Object, e As PaintEventArgs)
        Dim path As System.Drawing.Drawing2D.GraphicsPath
        path = make吹き出し輪郭(1, 1, 画面_base背景.Width - 1 - 1, 画面_base背景.Height - 1 - 1)
        '輪郭部分を描く
        e.Graphics.DrawPath(Pens.Black, path)
        '後始末
        path.Dispose()
    End Sub

    Public 画面_曜日ボタン() As MyButton
    ' The balloons are monthly unless a weekly one sets 週間 when it is made.
    Public データ_週間or月間 As FCLib.en.吹き出し_週間or月間 = FCLib.en.吹き出し_週間or月間.月間

    Public Property _13_Is保険区分Changing As Boolean
    Private is未選択から最初の事業所情報を選択 As Boolean
    Private mOld_PK_Key As String


    Private m_jjV2 As cCashJigyosyo
    Private mIsタイトル_ドラッグ As Boolean
    Private mタイトルXY As Point
    '-----------------------------------------------------------------
    '-- 新・加算もここから管理する
    '-- すべて値・Select文字列型
    '-----------------------------------------------------------------



    Public 事業所情報デフォルト値_緊急短期入所ネットワーク加算 As String



    Public 事業所情報デフォルト値_同一建物居住減算 As String




    ''' <summary>
    ''' Each service-type subclass builds its own billing schedule object from the start and end
    ''' times and the cached provider information.
    ''' </summary>
    Public MustOverride Function Createサービス種類別スケジュール( _
        ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo _
        ) As c請求_基本

    '*
    '* 概要　初期データ
    '*
    Private m初期データ_開始日時 As Date
    Private m初期データ_終了日時 As Date


#Region "共通_画面部品"

    '画面_base背景
    Public MustOverride ReadOnly Property 画面_base背景() As System.Windows.Forms.PictureBox
    '画面_pictureBoxタイトル
    Public MustOverride ReadOnly Property 画面_picタイトル() As System.Windows.Forms.PictureBox
    '画面_サービスタイトル
    Public MustOverride ReadOnly Property 画面_lblサービス種類タイトル() As System.Windows.Forms.Label
    '画面_コントロール_カレンダー
    Public MustOverride ReadOnly Property 画面_dateカレンダー() As MyCalendar
    '画面_コントロール_開始時間
    Public MustOverride ReadOnly Property 画面_text開始時間() As MyTime
    '画面_コントロール_終了時間
    Public MustOverride ReadOnly Property 画面_text終了時間() As MyTime
    '画面_コントロール_実績_開始
    Public MustOverride ReadOnly Property 画面_lbl開始日() As My3Dパネル
    '画面_コントロール_実績_終了
    Public MustOverride ReadOnly Property 画面_lbl終了日() As My3Dパネル
    '画面_サービスタイトルの時間間隔
    Public MustOverride ReadOnly Property 画面_lbl時間間隔() As System.Windows.Forms.Label
    '画面_サービスタイトルの下にある説明欄
    Public MustOverride ReadOnly Property 画面_lblMsg() As System.Windows.Forms.Label
    '画面_単位数
    Public MustOverride ReadOnly Property 画面_lbl単位数() As System.Windows.Forms.Label
    '画面_事業所名称
    Public MustOverride ReadOnly Property 画面_lbl事業所名称() As System.Windows.Forms.Label
    '画面_OKボタン
    Public MustOverride ReadOnly Property 画面_OK_ボタン() As System.Windows.Forms.Button
    '画面_キャンセルボタン
    Public MustOverride ReadOnly Property 画面_Cancel_ボタン() As System.Windows.Forms.Button
    '画面_削除ボタン
    Public MustOverride ReadOnly Property 画面_削除_ボタン() As System.Windows.Forms.Button
    '画面_ツールチップ
    Public MustOverride ReadOnly Property 画面_ツールチップ() As System.Windows.Forms.ToolTip
    ' 週間スケジュールの呼び出し元 文字
    Public MustOverride ReadOnly Property 週間データ用_曜日() As String

#End Region

#Region "事務処理特有"
    ''' <summary>
    ''' These overridable controls return Nothing unless a subclass overrides them, and the setup
    ''' routines test for Nothing before using them, so a balloon provides only the controls its
    ''' service needs.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_給付単位_１ヶ月() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_給付単位_日割り() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_cmb日割_開始日() As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_cmb日割_終了日() As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_lbl日割_期間() As System.Windows.Forms.Label
        Get
            Return Nothing
        End Get
    End Property
#End Region

#Region "加算"
    '加算_サービス提供体制強化加算
    Public Overridable ReadOnly Property 画面_サービス提供強化加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' The 加算 region follows the same pattern: each option group is a set of radio buttons, and a
    ''' subclass overrides only the groups it shows.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_サービス提供強化加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    'サービス提供強化加算_Ⅰイ
    Public Overridable ReadOnly Property 画面_サービス提供強化加算_Ⅰイ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    'サービス提供強化加算_Ⅰロ
    Public Overridable ReadOnly Property 画面_サービス提供強化加算_Ⅰロ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    'サービス提供強化加算_Ⅱ
    Public Overridable ReadOnly Property 画面_サービス提供強化加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    'サービス提供強化加算_Ⅲ
    Public Overridable ReadOnly Property 画面_サービス提供強化加算_Ⅲ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    '加算_中山間地域事業所
    Public Overridable ReadOnly Property 画面_中山間地域事業所() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    '加算_中山間地域利用者
    Public Overridable ReadOnly Property 画面_中山間地域利用者() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' A subclass that overrides this panel must put a Label as its first child; InitContorols
    ''' clears that label's text and hooks its mouse events.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_事業所提供地域() As System.Windows.Forms.Panel
        Get
            Return Nothing
        End Get
    End Property
    '減算_減算指定 "なし" "職員欠員" "定員超過" 
    Public Overridable ReadOnly Property 画面_減算指定_なし() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_減算指定_職員欠員() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_減算指定_定員超過() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' 加算_若年性認知症利用者受入加算
    ''' </summary>
    Public Overridable ReadOnly Property 画面_若年性認知症利用者受入加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property 画面_送迎加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_送迎加算_迎えのみ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_送迎加算_送りのみ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_送迎加算_送迎() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property 画面_短期_居住の種類() As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_ユニットケア未体制() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_療養食加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_認知症緊急対応加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_夜勤職員の勤務条件_基準型() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_夜勤職員の勤務条件_減算型() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_夜勤職員の勤務条件_加算型Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_夜勤職員の勤務条件_加算型Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_夜勤職員の勤務条件_加算型Ⅲ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_夜勤職員の勤務条件_加算型Ⅳ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_夜勤職員配置加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_日帰りショート() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_日帰り_4H未満() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_日帰り_6H未満() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_日帰り_8H未満() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_30日超スケジュール() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_認知症専門ケア加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_認知症専門ケア加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_認知症専門ケア加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_重度認知症疾患療養体制加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_重度認知症疾患療養体制加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期_重度認知症疾患療養体制加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_同一建物居住減算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property 画面_通所_送迎減算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_通所_送迎減算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_通所_送迎減算_送迎() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_通所_送迎減算_迎えのみ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_通所_送迎減算_送りのみ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_介護職員処遇改善加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' When overridden, InitContorols shows this option only for billing months at or after its
    ''' yyyymm threshold.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_介護職員等特定処遇改善加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' When overridden, InitContorols enables this panel based on the billing month, except on the
    ''' アサインPro actuals tab.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_介護職員等特定処遇改善加算() As System.Windows.Forms.Panel
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property 画面_選択的サービス複数実施加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_選択的サービス複数実施加算_Ⅰ１() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_選択的サービス複数実施加算_Ⅰ２() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_選択的サービス複数実施加算_Ⅰ３() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_選択的サービス複数実施加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property 画面_ターミナルケア加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_生活機能向上連携加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_生活機能向上連携加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property 画面_生活機能向上連携加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property 画面_生活機能向上連携加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_栄養スクリーニング加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' When overridden, InitContorols clears this label's text during setup.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_栄養スクリーニング前回算定年月() As System.Windows.Forms.Label
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_同一建物居住減算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_同一建物居住減算_20人以上() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_同一建物居住減算_50人以上() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_生活相談員配置等加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' When overridden, InitContorols hooks this button's Click event to btn短期系_療養食加算回数設定_Click.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_btn短期系_療養食加算回数設定() As System.Windows.Forms.Button
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_lbl短期系_療養食加算回数() As System.Windows.Forms.Label
        Get
            Return Nothing
        End Get
    End Property

#End Region
End Class
