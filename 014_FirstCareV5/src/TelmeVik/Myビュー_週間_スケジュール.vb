' Shows one week of schedule blocks on PictureBox1 as a grid with one column of _MyTimeWidth
' pixels per weekday (Monday first) and one row of _MyTimeHeight pixels per half hour, counted
' from the hour _MyTop時間. LoadData fills _My表示ViewManager. Each Paint then draws the blocks in
' layers through showAllTimeSchedule and showTimeSchedule, and writes each block's pixel rectangle
' back onto its schedule object. Mouse handlers pass hit-testing to the view manager. On MouseUp,
' Calcドット数To時間 turns the moved rectangle of a selected block back into start, end and weekday and
' raises _MyChanged. mOrgLeft/mOrgTop/mOrgHeight keep the rectangle seen at mouse down, and the
' shared c表示用スケジュール_共通.IsInDrag holds the drag state.
Imports FirstCareV5
Public Class Myビュー_週間_スケジュール

#Region "イベント定義"
    '*********************************
    '
    'イベント定義
    '
    '*********************************

    Public Event _MyClick(sender As Object, clickObj As c表示用スケジュール_共通)
    ''' <summary>
    ''' Carries every block in the 選択中 state when the context menu's delete item is confirmed.
    ''' </summary>
    Public Event _MyDel(sender As Object, delList As List(Of c表示用スケジュール_共通))
    Public Event _MyDoubleClick(sender As Object, clickObj As c表示用スケジュール_共通)
    ''' <summary>
    ''' The changed block is passed ByRef, and its times and weekday have already been rewritten by
    ''' Calcドット数To時間 when this is raised.
    ''' </summary>
    Public Event _MyChanged(sender As Object, ByRef 変更スケジュール As c表示用スケジュール_共通)
    Public Event _MyWheel(e As System.Windows.Forms.MouseEventArgs)
#End Region

#Region "メンバー変数"

    '当月
    Public _My当月 As DateTime
    ''' <summary>
    ''' Pixel width of one weekday column; a block is drawn one pixel narrower so neighbouring
    ''' columns stay apart.
    ''' </summary>
    Public _MyTimeWidth As Integer = 78 '時間幅
    ''' <summary>
    ''' Pixel height of one half-hour row; a whole day is 48 rows, so one minute is _MyTimeHeight /
    ''' 30 pixels.
    ''' </summary>
    Public _MyTimeHeight As Integer = 17 '時間高さ
    ''' <summary>
    ''' When True, the month label is drawn in translucent red instead of translucent black;
    ''' LoadData clears it.
    ''' </summary>
    Public _Myエラー月表示 As Boolean
    '上
    Public _MyTop時間 As Integer = 0
    '基本スケジュール
    Public _My表示ViewManager As New c表示用スケジュール_共通
#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' IsInDrag is shared on the schedule class, so creating a view also resets the drag state seen
    ''' by every other view.
    ''' </summary>
    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        '初期化
        _My表示ViewManager.表示用スケジュールリスト = New List(Of c表示用スケジュール_共通)
        '
        c表示用スケジュール_共通.IsInDrag = FCLib.en.Mouseドラッグ状態.無し
    End Sub
#End Region

#Region "データロード"

    ''' <summary>
    ''' Hands the list to the view manager and clears the error-month flag; the caller still has to
    ''' call Refresh to repaint.
    ''' </summary>
    Public Sub LoadData(ByRef i週間リスト As List(Of c表示用スケジュール_共通))
        With Me._My表示ViewManager
            .LoadData(i週間リスト)
            Me._Myエラー月表示 = False
        End With
    End Sub
    Public Sub LoadData_計画書(ByRef i計画書_週間リスト As List(Of c表示用スケジュール_共通))
        With Me._My表示ViewManager
            .LoadData_計画書(i計画書_週間リスト)
        End With
    End Sub  'サービス計画書を表示（取得）させる
    ''' <summary>
    ''' Selects every block whose 更新キー matches. Other selected blocks are set back to ボタン_未チェック
    ''' unless Ctrl is held, which lets Ctrl keep a multi-selection. A block that already has the
    ''' key and is already selected stays as it is. The whole grid is repainted at the end.
    ''' </summary>
    Public Sub SelectSchedule(i更新キー As String)
        If _My表示ViewManager.表示用スケジュールリスト Is Nothing Then Exit Sub
        Dim s1 As c表示用スケジュール_共通
        For Each s1 In _My表示ViewManager.表示用スケジュールリスト
            If s1 IsNot Nothing Then
                If s1.Isボタン_状態 = FCLib.en.ボタン_状態.選択中 Then
                    If s1.更新キー <> i更新キー Then
                        If Not My.Computer.Keyboard.CtrlKeyDown Then
                            s1.Isボタン_状態 = FCLib.en.ボタン_状態.ボタン_未チェック
                        End If
                    End If
                Else
                    If s1.更新キー = i更新キー Then
                        s1.Isボタン_状態 = FCLib.en.ボタン_状態.選択中
                    End If
                End If
            End If
        Next
        Refresh()
    End Sub

#End Region

#Region "描画"

    ''' <summary>
    ''' Repaints only the picture box, whose Paint handler redraws the full week.
    ''' </summary>
    Public Overrides Sub Refresh()
        Me.PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Draws in layers, so later blocks overlap earlier ones. The order is unselected 保険外, 減算行 and
    ''' 宿泊 blocks, then all other unselected blocks, then copy-source blocks, then every block not
    ''' in the ボタン_未チェック state on top. Service-plan blocks and the month label come last, and only
    ''' when Run.Isサービス計画書_全般 is False.
    ''' </summary>
    Private Sub showAllTimeSchedule(g As Graphics)
        Dim s1 As c表示用スケジュール_共通
        If _My表示ViewManager.表示用スケジュールリスト Is Nothing Then
            MsgBox("週間 リスト Is Null？")
            Stop : Exit Sub
        End If
        '<保険外・減算行・宿泊の予定>
        For Each s1 In _My表示ViewManager.表示用スケジュールリスト
            If s1.Isボタン_状態 = FCLib.en.ボタン_状態.ボタン_未チェック Then
                ' Both the first branch and the ElseIf fall through to the draw call; only blocks
                ' of none of these three kinds are skipped here.
                If s1.Is保険外_一回単位_スケジュール OrElse s1.Is地域密着型_7X_減算行 Then
                ElseIf s1.Is小規模多機能_宿泊スケジュール Then
                Else
                    Continue For
                End If
                Me.showTimeSchedule(g, s1)
            End If
        Next

        '<予定>
        For Each s1 In _My表示ViewManager.表示用スケジュールリスト
            ' Exactly the unselected blocks that the first loop skipped, so every unselected block
            ' is drawn once.
            If s1.Isボタン_状態 = FCLib.en.ボタン_状態.ボタン_未チェック AndAlso (Not s1.Is保険外_一回単位_スケジュール) AndAlso (Not s1.Is地域密着型_7X_減算行) AndAlso (Not s1.Is小規模多機能_宿泊スケジュール) Then
                Me.showTimeSchedule(g, s1)
            End If
        Next
        '<複写元の予定>
        If c表示用スケジュール_共通.複写元スケジュールリスト IsNot Nothing Then
            For Each s In c表示用スケジュール_共通.複写元スケジュールリスト
                Me.showTimeSchedule(g, s, FCLib.en.スケジュール_表示モード.複写元)
            Next
        End If

        '<選択中の予定>
        For Each s1 In _My表示ViewManager.表示用スケジュールリスト
            If s1.Isボタン_状態 <> FCLib.en.ボタン_状態.ボタン_未チェック Then
                Me.showTimeSchedule(g, s1)
            End If
        Next
        '選択中の予定が存在しない場合、保持対象を消す
        Dim is選択なし = True
        For Each s1 In _My表示ViewManager.表示用スケジュールリスト
            If s1.Isボタン_状態 = FCLib.en.ボタン_状態.選択中 Then
                is選択なし = False
                Exit For
            End If
        Next
        ' With nothing selected, the saved mouse-down rectangle is cleared to the far-off sentinel
        ' so a later MouseUp cannot compare against a stale block.
        If is選択なし Then
            mOrgLeft = -10000 : mOrgTop = -10000 : mOrgHeight = -10000
        End If
        'サービス計画書 一覧
        If Not Run.Isサービス計画書_全般() Then
            ' These blocks go through the same layout code but get ghost-transparency colours and
            ' faded text.
            Dim mode = FCLib.en.スケジュール_表示モード.サービス計画書
            If _My表示ViewManager.表示用サービス計画書リスト IsNot Nothing Then
                For Each s1 In _My表示ViewManager.表示用サービス計画書リスト
                    Me.showTimeSchedule(g, s1, mode)
                Next
            End If

            showNengetu(g)
        End If
    End Sub

    ''' <summary>
    ''' Draws the month label at the top right: "月" in 30-point type 10 pixels from the right edge,
    ''' and the month of _My当月 in 40-point bold type 4 pixels further left, both in the same colour.
    ''' </summary>
    Private Sub showNengetu(g As Graphics)
        Dim fnt As New Font("ＭＳ ゴシック", 30, FontStyle.Regular)
        Dim s As String = "月"
        Dim ss1 As SizeF = FCLib.fc.gグラフィック関係.calc文字列_高さと幅(g, s, fnt)

        Dim ss As SizeF
        Dim c As Color = Color.FromArgb(64, 0, 0, 0)
        If Me._Myエラー月表示 Then
            c = Color.FromArgb(128, 255, 0, 0)
        End If
        FCLib.fc.gグラフィック関係.draw文字列(g, PictureBox1.Width - ss1.Width - 10, 2, s, c, fnt)

        fnt.Dispose()
        fnt = New Font("Times New Roman", 40, FontStyle.Bold)
        ' The month text is measured before drawing so its right edge lines up against the "月"
        ' glyph.
        s = FCLib.fc.ToInt(Format(_My当月, "M"), False)
        ss = FCLib.fc.gグラフィック関係.calc文字列_高さと幅(g, s, fnt)
        FCLib.fc.gグラフィック関係.draw文字列(g, PictureBox1.Width - ss1.Width - ss.Width - 10 - 4, -10, s, c, fnt)
        fnt.Dispose()
    End Sub  '月を右上に表示

    ''' <summary>
    ''' Computes one block's rectangle from its times and weekday, picks its colours by service type
    ''' and display mode, draws a 3D button with one to three lines of text, and stores the
    ''' rectangle back on the object so the drag code can read it.
    ''' </summary>
    Private Sub showTimeSchedule(ByVal g As Graphics, ByRef sd As c表示用スケジュール_共通, Optional ByVal is表示モード As FCLib.en.スケジュール_表示モード = FCLib.en.スケジュール_表示モード.通常)
        Dim s As c表示用スケジュール_共通 = sd
        '印刷条件
        Dim Is印刷_週間計画書_サービス事業所名なし As Boolean = False
        Dim Is印刷_週間計画書_サービス提供時間あり As Boolean = False
        ' The two print options apply only on the 居宅サービス計画 tab; elsewhere both stay False.
        If Run.MajorNo = en.タブボタン_番号.居宅サービス計画 Then
            Is印刷_週間計画書_サービス事業所名なし = FCLib.PropIni.Is印刷_週間計画書_サービス事業所名なし
            Is印刷_週間計画書_サービス提供時間あり = FCLib.PropIni.Is印刷_週間計画書_サービス提供時間あり
        End If

        Dim サービスコード開始位置 As Integer = 1
        ' サービス種類 is the first two characters of 対象_サービス種類 and drives both colour and label.
        Dim サービス種類 As String = Mid(s.対象_サービス種類, サービスコード開始位置, 2)

        Dim ss_自社 As cCashJigyosyo
        ss_自社 = mCashManager.Get_サービス事業所情報_PK_Key(s.FK_サービス事業所)

        FCLib.fc._Assert(s.サービス開始日時 <= s.サービス終了日時, "週間ビュー：showTimeSchedule() 開始・終了時間が矛盾 S=" & s.サービス開始日時 & " E=" & s.サービス終了日時)
        ' Only the time of day is kept, so vertical position ignores the date.
        Dim d1 As DateTime = FCLib.DateJp.CDate(FCLib.fc.d日付関係.時間HM(s.サービス開始日時, False))
        Dim d2 As DateTime = FCLib.DateJp.CDate(FCLib.fc.d日付関係.時間HM(s.サービス終了日時, False))

        '表面色・影色・暗影色
        Dim sv_mode As String = サービス種類
        ' For 73/75 under the 小規模多機能 licence (and for 77 under the 複合型 licence, next block), the
        ' colour key comes from 小規模多機能_サービス種別 formatted as two digits instead of the raw service
        ' type.
        If FCLib.fc.Is小規模多機能版_認証済み AndAlso (サービス種類 = "73" Or サービス種類 = "75") Then
            sv_mode = Format(c共通_各サービス.小規模多機能.小規模多機能サービス種別To予定管理色サービス種類(s.小規模多機能_サービス種別), "00")
        End If
        If fc_.Is複合型サービス版_認証済み AndAlso (サービス種類 = "77") Then
            sv_mode = Format(c共通_各サービス.小規模多機能.小規模多機能サービス種別To予定管理色サービス種類(s.小規模多機能_サービス種別), "00")
        End If

        Dim cp表面色 As Color = PropIni_.SS_FaceColor(sv_mode, FCLib.en.定義_透明度.不透明, s.Is通所日付別専用の保険外単独サービス)
        Dim cp影_明色 As Color = PropIni_.SS_BrightShadowColor(sv_mode, FCLib.en.定義_透明度.不透明, s.Is通所日付別専用の保険外単独サービス)
        Dim cp影_暗色 As Color = PropIni_.SS_DarkShadowColor(sv_mode, FCLib.en.定義_透明度.不透明, s.Is通所日付別専用の保険外単独サービス)
        ' Under this debug flag, medical home-nursing service codes replace all three colours.
        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
            If mAdo_Welnolio.Is医療訪問看護_サービスコード(s.対象_サービス種類, s.サービスコード) Then
                cp表面色 = mAdo_Welnolio.医療訪問看護_ボタン表面色
                cp影_明色 = mAdo_Welnolio.医療訪問看護_ボタン左上色
                cp影_暗色 = mAdo_Welnolio.医療訪問看護_ボタン右下色
            End If
        End If

        '表示開始時間 -WeekTime_Ｙ
        Dim WeekTime_Height As Double = _MyTimeHeight * 24 * 2 / 1440
        '①-開始時間 ｘ 時間間隔 - ※表示開始時間
        Dim y1 As Integer = WeekTime_Height * DateDiff(DateInterval.Minute, FCLib.DateJp.CDate("0:0"), d1)
        ' Pixel offset of the first visible hour. For example, with a height of 17 and _MyTop時間 =
        ' 8, y2 = 17/30 × 480 = 272, and a 9:30 start gives y1 = 323.
        Dim y2 As Integer = WeekTime_Height * DateDiff(DateInterval.Minute, FCLib.DateJp.CDate("0:0"), FCLib.DateJp.CDate(_MyTop時間 & ":0"))
        Dim height As Integer = s.height
        Dim top As Integer = s.top
        Dim left As Integer = s.left
        ' During a drag or resize the rectangle already stored on the object is kept, so the block
        ' stays where the mouse put it until the drag state returns to 無し.
        If c表示用スケジュール_共通.IsInDrag = FCLib.en.Mouseドラッグ状態.無し Then
            Dim cnstU As Integer = y1 - y2
            Dim min As Integer = FCLib.fc.ToInt(Format(s.サービス開始日時, "mm"), False)
            ' Starts on the hour or half hour are snapped down to an exact row boundary, which
            ' removes rounding drift from the Double-to-Integer conversion. Continuing the
            ' example: 323 − 272 = 51 = 3 × 17, so top = 50, and a 60-minute block gets height 34.
            If min = 0 Or min = 30 Then
                If cnstU Mod _MyTimeHeight <> 0 Then
                    cnstU -= (cnstU Mod _MyTimeHeight)
                End If
            End If

            top = -1 + (cnstU)
            height = WeekTime_Height * DateDiff(DateInterval.Minute, s.サービス開始日時, s.サービス終了日時)

            ' The column index is the position of the weekday's first character in "月火水木金土日", so
            ' 水曜日 gives (3 − 1) × 78 = 156 with the default width.
            left = (InStr("月火水木金土日", Mid(s.対象_曜日, 1, 1)) - 1) * _MyTimeWidth
        End If
        If height > 0 Then
            '３D前処理使用
            Dim drawMode As New FCLib.g3D_Data

            drawMode.表面色 = cp表面色
            drawMode.暗影色 = cp影_暗色
            drawMode.明影色 = cp影_明色

            ' Colour priority is another company's schedule, then copy source, then service plan,
            ' then a block being changed; anything else keeps the service-type colours chosen
            ' above.
            If sd.Is他社スケジュール Then
                drawMode.表面色 = FCLib.PropIni.Get他社スケジュール_表面色
                drawMode.暗影色 = FCLib.PropIni.Get他社スケジュール_暗影色
                drawMode.明影色 = FCLib.PropIni.Get他社スケジュール_明影色
            ElseIf is表示モード = FCLib.en.スケジュール_表示モード.複写元 Then
                drawMode.表面色 = cp影_明色
                drawMode.暗影色 = cp影_暗色
                drawMode.明影色 = cp影_暗色
            ElseIf is表示モード = FCLib.en.スケジュール_表示モード.サービス計画書 Then
                drawMode.表面色 = PropIni_.SS_FaceColor(sv_mode, FCLib.en.定義_透明度.幽霊, False)
                drawMode.暗影色 = PropIni_.SS_DarkShadowColor(sv_mode, FCLib.en.定義_透明度.幽霊, False)
                drawMode.明影色 = PropIni_.SS_BrightShadowColor(sv_mode, FCLib.en.定義_透明度.幽霊, False)
            ElseIf sd.Is変更中スケジュール Then
                drawMode.表面色 = PropIni_.SS_FaceColor(sv_mode, FCLib.en.定義_透明度.水中, False)
                drawMode.暗影色 = PropIni_.SS_DarkShadowColor(sv_mode, FCLib.en.定義_透明度.水中, False)
                drawMode.明影色 = PropIni_.SS_BrightShadowColor(sv_mode, FCLib.en.定義_透明度.水中, False)

            End If

            ' The drawn rectangle is written back so Calcドット数To時間 and the view manager's mouse
            ' handling see the same position.
            s.left = left
            s.top = top
            s.width = _MyTimeWidth - 1
            s.height = height

            If s.Is変更中スケジュール Then
                FCLib.fc.gグラフィック関係.draw3Dボタン(g, left, top, left + _MyTimeWidth - 1 - (0), top + height - 1 - (0), drawMode)
            Else
                FCLib.fc.gグラフィック関係.draw3Dボタン(g, left, top, left + _MyTimeWidth - 1 - (0), top + height - 1 - (0), drawMode)
            End If
            ' Copy-source blocks get only the button, with no text.
            If is表示モード = FCLib.en.スケジュール_表示モード.通常 Or is表示モード = FCLib.en.スケジュール_表示モード.サービス計画書 Then
                Dim left2 As Integer = left + 1
                Dim top2 As Integer = top + 4
                Dim line1 As String
                line1 = c請求_基本.Getサービス種類名称(サービス種類, en.Getサービス種類名称_オプション.短縮名, False)
                If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                    If mAdo_Welnolio.Is医療訪問看護_サービスコード(s.対象_サービス種類, s.サービスコード) Then
                        line1 = Replace(line1, "予防", "")
                    End If
                End If
                If サービス種類 = "99" Then
                    line1 = s.サービスコード名称
                End If

                If FCLib.fc.Is小規模多機能版_認証済み AndAlso (サービス種類 = "73" Or サービス種類 = "75") AndAlso s.小規模多機能_サービス種別 <> en.小規模多機能サービス種別.未定義 Then
                    line1 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(FCLib.fc.ToInt(サービス種類, False), s.小規模多機能_サービス種別, False)
                End If
                If fc_.Is複合型サービス版_認証済み AndAlso (サービス種類 = "77") Then
                    line1 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(FCLib.fc.ToInt(サービス種類, False), s.小規模多機能_サービス種別, False)
                End If
                If サービス種類 = "76" Then '定期巡回ならば　サービス名を "定期巡回" に固定
                    line1 = "定期巡回"
                End If
                ' A leading "*" marks a block with at least one helper name filled in.
                If Trim(s.ヘルパー1氏名) <> "" OrElse Trim(s.ヘルパー2氏名) <> "" Then
                    line1 = "*" & line1
                End If

                Dim line2 As String = ""

                Dim color2 As Color = Color.FromArgb(128, 128, 255)
                Dim サービス事業所名 As String = Mid(s.サービス種類別_サービス事業所名, 1, 6)
                If Run.Isサービス計画書_全般() Then
                    サービス事業所名 = s.サービス計画書表示用_サービス事業所名
                End If
                If Is印刷_週間計画書_サービス事業所名なし Then
                    サービス事業所名 = ""
                End If
                ' When the time is printed but the office name is hidden, the time range takes the
                ' office-name slot in black and the time flag is cleared, so only one second line
                ' is drawn.
                If Is印刷_週間計画書_サービス提供時間あり Then
                    line2 = FCLib.fc.d日付関係.時間HM(s.サービス開始日時, False) & "-" & FCLib.fc.d日付関係.時間HM(s.サービス終了日時, False)
                    If Is印刷_週間計画書_サービス事業所名なし Then
                        サービス事業所名 = line2
                        color2 = Color.Black
                        line2 = ""
                        Is印刷_週間計画書_サービス提供時間あり = False
                    End If
                End If

                ' Blocks taller than three rows get 6 pixels of top padding instead of 4.
                If height > _MyTimeHeight * 3 Then
                    top2 = top + 6
                End If
                Dim col1 = Color.Black
                If is表示モード = FCLib.en.スケジュール_表示モード.サービス計画書 Then
                    col1 = Color.FromArgb(64, 0, 0, 0)
                Else
                    If FCLib.PropIni.IsDebug提供モード_他社スケジュール表示 Then
                        col1 = FCLib.PropIni.Get他社スケジュール_文字色
                    End If
                End If

                FCLib.fc.gグラフィック関係.draw文字列(g, left2, top2, line1, col1)
                '文字位置の調整
                If height <= _MyTimeHeight * 2 Then
                    If Run.Isサービス計画書_全般() Then
                        top2 -= 4
                    Else
                        If height < _MyTimeHeight * 2 Then
                            サービス事業所名 = ""
                        Else
                            top2 -= 3
                        End If
                    End If
                ElseIf height <= _MyTimeHeight * 3 Then
                    top2 -= 2
                End If

                top2 += 18
                Dim top3 As Integer = top2
                Dim top31 As Integer = top3 + 14

                ' When both the office name and the time are shown, the time line goes first and
                ' the office name moves 14 pixels below it.
                If Is印刷_週間計画書_サービス事業所名なし = False Then
                    If Is印刷_週間計画書_サービス提供時間あり Then
                        top31 = top2
                        top3 = top31 + 14
                    End If
                End If

                FCLib.fc.gグラフィック関係.draw文字列(g, left2, top3, サービス事業所名, color2)
                If Is印刷_週間計画書_サービス提供時間あり Then
                    FCLib.fc.gグラフィック関係.draw文字列(g, left2, top31, line2, col1)
                End If

                ' A selected block gets a one-pixel blue frame inset by one pixel inside the
                ' button.
                If sd.Isボタン_状態 = FCLib.en.ボタン_状態.選択中 Then
                    If height > 1 Then
                        Dim cnst As Integer = 1
                        FCLib.fc.gグラフィック関係.draw四角形(g, left + cnst, top + cnst, left + _MyTimeWidth - 1 - cnst, top + height - 1 - cnst, Color.Blue, 1)
                    End If
                End If
            End If
        End If
        '------------------------------------------------------
    End Sub  'a05 1つのスケジュールを描く

#End Region

#Region "ドラッグドロップ"

    ''' <summary>
    ''' Turns the pixel rectangle of each selected block back into times and a weekday, saving the
    ''' previous values first in the 更新直前 fields. It returns Nothing when the first selected block
    ''' moved less than 5 pixels vertically and 3 horizontally or in height from the mouse-down
    ''' rectangle. Otherwise it returns the last selected block whose values changed, marked
    ''' Is変更中スケジュール.
    ''' </summary>
    Public Function Calcドット数To時間() As c表示用スケジュール_共通
        Dim ress As c表示用スケジュール_共通 = Nothing

        For Each s In Me._My表示ViewManager.表示用スケジュールリスト
            With s
                If .Isボタン_状態 = FCLib.en.ボタン_状態.選択中 Then
                    .更新直前_開始時間 = .サービス開始日時
                    .更新直前_終了時間 = .サービス終了日時
                    .更新直前_曜日 = .対象_曜日
                    .更新直前_HA_サービスコード = .サービスコード

                    Dim dif_left As Integer = mOrgLeft - .left
                    Dim dif_top As Integer = mOrgTop - .top
                    Dim dif_height As Integer = mOrgHeight - .height

                    If -5 < dif_top AndAlso dif_top < 5 AndAlso -3 < dif_left AndAlso dif_left < 3 AndAlso -3 < dif_height AndAlso dif_height < 3 Then
                        '変更なし・・・抜ける
                        Return Nothing
                    End If
                    ' oneHeight comes out equal to _MyTimeHeight, and half of it is added so
                    ' positions round to the nearest half-hour row rather than truncating.
                    Dim oneHeight As Integer = _MyTimeHeight / (60 \ 60)
                    Dim cntHeight As Integer = .height + CInt(oneHeight / 2) '加料分　切り上げ
                    Dim c As Integer = 0
                    If .top < 0 Then
                        c = .top - CInt(oneHeight / 2)
                    Else
                        c = .top + CInt(oneHeight / 2) '加料分　切り上げ
                    End If
                    ' Whole rows below the top hour, times 30 minutes. For example, top = 50 with
                    ' row height 17 gives c = 58, 58 / 17 = 3.41, Fix gives 3, so dd = 90 and the
                    ' new start is 9:30 when _MyTop時間 is 8.
                    Dim dd As Integer = Fix(c / _MyTimeHeight * 30 / 30) * 30

                    Dim d1 As DateTime = FCLib.DateJp.CDate(Format(.サービス開始日時, "yyyy-MM-dd") & " " & _MyTop時間 & ":0")
                    d1 = DateAdd(DateInterval.Minute, dd, d1)

                    '一旦今のスケジュール
                    Dim d00 As DateTime = .サービス開始日時
                    ' If the computed start would fall on another date, it is clamped to midnight
                    ' of the original date, so a block never leaves its day.
                    d00 = DateAdd(DateInterval.Minute, dd, FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(.サービス開始日時) & " " & _MyTop時間 & ":0"))
                    If FCLib.fc.d日付関係.西暦YMD(.サービス開始日時) = FCLib.fc.d日付関係.西暦YMD(d00) = False Then
                        d00 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(.サービス開始日時))
                    End If
                    .サービス開始日時 = d00

                    ' Length in rows rounded the same way: height 34 plus 8 is 42, and Fix(42 /
                    ' 17) = 2, which gives 60 minutes.
                    dd = Fix(cntHeight / _MyTimeHeight * 30 / 30) * 30

                    ' In the リサイズ中 state the length is taken from the saved start and end instead
                    ' of from the pixel height.
                    If c表示用スケジュール_共通.IsInDrag = FCLib.en.Mouseドラッグ状態.リサイズ中 Then
                        '幅を求める
                        dd = DateDiff(DateInterval.Minute, .更新直前_開始時間, .更新直前_終了時間)
                    End If
                    .サービス終了日時 = DateAdd(DateInterval.Minute, dd, .サービス開始日時)

                    '曜日
                    Dim cntW As Integer = _MyTimeWidth / 2 '半分を頭で使用
                    ' The column is chosen from the block's left edge plus half a column. For
                    ' example, left = 150 gives Fix(189 / 78) = 2, so idx 3 (水). Out-of-range
                    ' indexes fall back to 月.
                    Dim x As Integer = Fix((.left + _MyTimeWidth - cntW) / _MyTimeWidth) * _MyTimeWidth
                    Dim idx As Integer = Fix(x / _MyTimeWidth) + 1
                    If idx > 7 Then idx = 1
                    If idx < 1 Then idx = 1
                    .対象_曜日 = Mid("月火水木金土日", idx, 1) & "曜日"

                    '変更判定
                    If .更新直前_曜日 = .対象_曜日 AndAlso .更新直前_開始時間 = .サービス開始日時 AndAlso .更新直前_終了時間 = .サービス終了日時 Then
                        Debug.Print("週間ビュー：変更なし★")
                        Continue For
                    Else
                        .Is変更中スケジュール = True
                        ress = s
                        Debug.Print("週間ビュー：変更あり●●●●")
                    End If
                End If
            End With
        Next
        Return ress
    End Function

#End Region

#Region "マウスイベント"

    ''' <summary>
    ''' A wheel event outside the picture box hands focus back to the parent and is not passed on;
    ''' inside, it is raised to the host and the box takes focus so later wheel input keeps arriving
    ''' here.
    ''' </summary>
    Private Sub PictureBox1_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseWheel
        '範囲外でのイベントは無効
        If e.X < 0 OrElse PictureBox1.Width < e.X OrElse e.Y < 0 OrElse PictureBox1.Height < e.Y Then
            PictureBox1.Parent.Focus()
            Exit Sub
        End If

        RaiseEvent _MyWheel(e)
        PictureBox1.Focus()
    End Sub

    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        If FCLib.fc._Isデザインモード() Then
            Exit Sub
        End If
        Me.showAllTimeSchedule(e.Graphics)
    End Sub  '再描画

    Dim mOrgLeft As Integer = -10000
    Dim mOrgTop As Integer = -10000
    Dim mOrgHeight As Integer = -10000
    Dim mToolTipX As Integer = 0
    Dim mToolTipY As Integer = 0


    ''' <summary>
    ''' Right-click opens the context menu only over a selected block. Any other button saves the
    ''' hit block's rectangle for the small-move test and raises _MyClick, even when nothing was hit
    ''' (res is Nothing).
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        Dim res As c表示用スケジュール_共通 = Me._My表示ViewManager.MouseDown(False, sender, e.Button, e.Location.X, e.Location.Y)
        If e.Button = MouseButtons.Right Then
            If res IsNot Nothing AndAlso res.Isボタン_状態 = FCLib.en.ボタン_状態.選択中 Then
                ContextMenuStrip1.Show(Me, e.X, e.Y)
            End If
        Else
            If res IsNot Nothing Then
                mOrgLeft = res.left
                mOrgTop = res.top
                mOrgHeight = res.height
            End If
            RaiseEvent _MyClick(Me, res)
        End If
    End Sub  'MouseDown

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        ' The tooltip is re-shown only when the pointer position changes, so repeated move events
        ' at the same point do not reopen it.
        Dim res As c表示用スケジュール_共通 = Me._My表示ViewManager.MouseMove(False, sender, e.Button, e.Location.X, e.Location.Y, False, False)
        Me.PictureBox1.Focus()
        Dim s1 As String
        If res IsNot Nothing Then
            s1 = c表示用スケジュール_共通.Makeツールチップ情報(res)
            If e.X <> mToolTipX OrElse e.Y <> mToolTipY Then
                mToolTipX = e.X
                mToolTipY = e.Y
                ToolTip1.Show(s1, PictureBox1, e.X + 5, e.Y + 10)
            End If
        Else
            ToolTip1.Hide(PictureBox1)
        End If
    End Sub  'ＭｏｕｓｅＭｏｖｅ

    ''' <summary>
    ''' Leaving the box ends any drag state, so a drag cannot continue after the pointer exits.
    ''' </summary>
    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        ToolTip1.Hide(PictureBox1)
        c表示用スケジュール_共通.IsInDrag = FCLib.en.Mouseドラッグ状態.無し
    End Sub

    ''' <summary>
    ''' The MouseUp that follows a double-click is skipped once, so the double-click is not read as
    ''' a drag. Only the left button triggers the time calculation. The view manager receives
    ''' MouseUp in every case.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp

        If mIs直前にDoubleClickEventあり Then
            mIs直前にDoubleClickEventあり = False
        Else
            If e.Button <> MouseButtons.Left Then
                Exit Sub
            End If
            Dim res As c表示用スケジュール_共通 = Me.Calcドット数To時間()
            If res IsNot Nothing Then
                ' After a real move the saved rectangle is reset to the sentinel before the change
                ' is raised.
                mOrgLeft = -10000 : mOrgTop = -10000 : mOrgHeight = -10000
                If res.Is変更中スケジュール Then
                    RaiseEvent _MyChanged(Me, res)
                End If
            End If
        End If
        Me._My表示ViewManager.MouseUp(sender, e.Button, e.Location.X, e.Location.Y)
    End Sub  'MouseUp

    Dim mIs直前にDoubleClickEventあり As Boolean = False
    ''' <summary>
    ''' WinForms raises this before the second MouseUp, so the flag set here is consumed by that
    ''' MouseUp. The hit block is passed to the host and the saved rectangle is cleared.
    ''' </summary>
    Private Sub PictureBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDoubleClick
        '前にMouseDown, MouseUpが来る
        mIs直前にDoubleClickEventあり = True
        Dim res As c表示用スケジュール_共通 = Me._My表示ViewManager.MouseDown(False, sender, e.Button, e.Location.X, e.Location.Y)
        If res IsNot Nothing Then
            mOrgLeft = -10000 : mOrgTop = -10000 : mOrgHeight = -10000
            RaiseEvent _MyDoubleClick(Me, res)
        End If
    End Sub

    ''' <summary>
    ''' Acts only on the highlighted item whose text contains "削除". It collects all selected blocks,
    ''' closes the menu, asks for confirmation, and raises _MyDel with the menu strip as sender.
    ''' Nothing is raised when the user answers No or when no block is selected.
    ''' </summary>
    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        For Each item As ToolStripItem In ContextMenuStrip1.Items
            If item.Selected Then
                If InStr(item.Text, "削除") > 0 Then
                    '削除
                    Dim ls As New List(Of c表示用スケジュール_共通)
                    For Each s In _My表示ViewManager.表示用スケジュールリスト
                        If s.Isボタン_状態 = FCLib.en.ボタン_状態.選択中 Then
                            ls.Add(s)
                        End If
                    Next
                    If ls.Count > 0 Then
                        ContextMenuStrip1.Close()
                        If MsgBox("スケジュールを削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Exit Sub
                        End If

                        mOrgLeft = -10000 : mOrgTop = -10000 : mOrgHeight = -10000
                        RaiseEvent _MyDel(sender, ls)
                    End If
                End If
            End If
        Next
    End Sub

#End Region

End Class
