' Shows one month of care schedules as a six-week, Sunday-first grid on PictureBox1, and lets the
' user hover over, click and highlight entries. The caller sets _My当月 and then calls LoadData.
' LoadData hands the list to _My表示ViewManager and rebuilds mListカレンダー, the week/weekday/slot grid
' that painting, selection and the tooltip hit test all read. Painting draws the background cells
' first, then each day's slot-0 bar in the date row, then up to three more entries below it. The
' drawing code writes each drawn entry's left/top/width/height back onto the schedule object, and
' the tooltip hit test searches those stored rectangles. Click hit testing is done by the view
' manager and reported through _MyClick.
Imports FCLib
Imports FCLib.fc.d日付関係

#If DEBUG = 0 Then
#Const DEBUG_ERR_MSG = False        'ﾘﾘｰｽ時は Setで True に変更する
#Else
#Const DEBUG_ERR_MSG = True         'デバック時は Setで True に変更する
#End If

''' <summary>
''' A Windows Forms control whose visible face is PictureBox1; it also uses ToolTip1 for hover text.
''' </summary>
Public Class Myビュー_カレンダー

    ''' <summary>
    ''' Raised from PictureBox1_MouseDown with whatever schedule _My表示ViewManager.MouseDown returned
    ''' for the click point, passed on unchanged.
    ''' </summary>
    Public Delegate Sub _MyClickEventHandler(ByVal sender As Object, ByVal clickObj As c表示用スケジュール_共通)
    Public Event _MyClick As _MyClickEventHandler

    ''' <summary>
    ''' The schedule is passed ByRef, so a handler may replace the reference the raiser holds.
    ''' </summary>
    Public Delegate Sub _MyChangedEventHandler(ByVal sender As Object, ByRef 変更スケジュール As c表示用スケジュール_共通)
    Public Event _MyChanged As _MyChangedEventHandler

    '----------------------------------
    ' プロパティ  Set(外部からの変更) 更新処理があるので注意
    '----------------------------------
    Public _My当月                         As Date = Nothing
    ''' <summary>
    ''' Column width in pixels. It is read on every paint, so a new value takes effect at the next
    ''' Refresh without rebuilding the grid; the seven columns take 7*width+1 pixels.
    ''' </summary>
    Public _MyDayWidth                     As Integer = 102
    ''' <summary>
    ''' Height of one row. A day cell is one date row plus one pixel plus three entry rows,
    ''' 4*height+1 pixels, which is 57 with the default 14.
    ''' </summary>
    Public _MyDayHeight                    As Integer = 14
    ''' <summary>
    ''' When True, the month watermark in the bottom-right cell is drawn in translucent red;
    ''' LoadData resets it to False, so a caller sets it after loading and then calls Refresh.
    ''' </summary>
    Public _Myエラー月表示                 As Boolean

    '----------------------------------
    ' 公開メンバー
    '----------------------------------
    Public _My表示ViewManager               As New c表示用スケジュール_共通

    '----------------------------------
    ' 非公開メンバー
    '----------------------------------

    ''' <summary>
    ''' 今月のスケジュールを配列で保持... 上書きモード
    ''' </summary>
    Private mListカレンダー(,,) As c表示用スケジュール_共通

    'tooltip用
    Private mToolTipText                   As String = ""

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me._My表示ViewManager.表示用スケジュールリスト = New List(Of c表示用スケジュール_共通)
        ' The list was set to an empty one just above, so setCalendarData and the mouse handlers
        ' see a list rather than Nothing; with no schedules, this first build only allocates an
        ' empty grid.
        setCalendarData()

    End Sub

    ''' <param name="i月間リスト"></param>
    Public Sub LoadData(ByRef i月間リスト As List(Of c表示用スケジュール_共通))

        ' Every load clears any earlier error-month marking.
        Me._Myエラー月表示 = False        '<--- 2011/6/16

        With Me._My表示ViewManager
            ' The view manager keeps the list, and setCalendarData reads it back through
            ' 表示用スケジュールリスト. _My当月 must already name the month to show, because the grid is only
            ' rebuilt here and in the constructor.
            .LoadData(i月間リスト)
        End With

        setCalendarData()

    End Sub

    ''' <summary>
    ''' 指定されたスケジュール
    ''' </summary>
    ''' <param name="syurui"></param>
    ''' <param name="FK_Jigyosyo"></param>
    ''' <param name="serviceCode"></param>
    ''' <param name="hokensya"></param>
    ''' <remarks></remarks>
    Public Sub SelectSchedule(ByVal syurui As String, ByVal FK_Jigyosyo As String, ByVal serviceCode As String, ByVal tekiyoDate As Date, ByVal hokensya As String)

        ' Clears and re-marks only slots 0 to 3, the slots that showAllTimeSchedule draws; slots 4
        ' to 8 keep their state. More than one entry can end up selected.
        For week As Integer = 1 To 6

            For youbi As Integer = 1 To 7

                For Idx As Integer = 0 To 3

                    Dim sd As c表示用スケジュール_共通 = mListカレンダー(week, youbi, Idx)
                    If sd IsNot Nothing Then

                        '全選択を解除
                        sd.Isボタン_状態 = FCLib.en.ボタン_状態.non

                        ' An entry is selected when isEqual単位数管理 finds its office, service type,
                        ' service code, start month and insurer number equal to the arguments.
                        If c単位数管理DB_データ.isEqual単位数管理(sd.FK_サービス事業所, sd.対象_サービス種類 _
                                                               , sd.サービスコード, sd.適用開始年月 _
                                                               , sd.証記載保険者番号, FK_Jigyosyo, syurui _
                                                               , serviceCode, tekiyoDate, hokensya) Then

                            '選択状態に
                            sd.Isボタン_状態 = FCLib.en.ボタン_状態.選択状態

                        End If

                    End If

                Next

            Next

        Next

        ' Repaints through the overridden Refresh so the blue selection frames appear; the grid
        ' itself is not rebuilt.
        Me.Refresh()

    End Sub
    ''' <summary>
    ''' Selects by update key instead of by the unit-management fields, after clearing all drawn
    ''' slots in the same way.
    ''' </summary>
    Public Sub SelectSchedule(ByVal i更新キー As String)

        For week As Integer = 1 To 6

            For youbi As Integer = 1 To 7

                For Idx As Integer = 0 To 3

                    Dim sd As c表示用スケジュール_共通 = mListカレンダー(week, youbi, Idx)
                    If sd IsNot Nothing Then

                        '全選択を解除
                        sd.Isボタン_状態 = FCLib.en.ボタン_状態.non

                        ' Matching カレンダー用_Org_更新キー as well highlights the clones that
                        ' setCalendarData placed on the later days of a period schedule, so the
                        ' whole span lights up, not only its start day.
                        If sd.更新キー = i更新キー _
                            OrElse sd.カレンダー用_Org_更新キー = i更新キー Then

                            '選択状態に
                            sd.Isボタン_状態 = FCLib.en.ボタン_状態.選択状態

                        End If

                    End If

                Next

            Next

        Next

        Me.Refresh()

    End Sub

    '----------------------------------
    ' 非公開メソッド
    '----------------------------------
    Private Sub calc日付To週Index(ByVal i日付 As Integer, ByRef o何週目Idx As Integer, ByRef o何曜日Idx As Integer)

        ' The week index is the difference in week-of-year numbers (Sunday-start weeks, week 1
        ' containing 1 January) between the given day and the 1st, plus one, so the 1st is always
        ' in week 1. Both dates are in the same year, so the difference never wraps. Example: if
        ' the 1st is a Wednesday, days 1 to 4 are week 1 and Sunday the 5th starts week 2.
        Dim s月始め週index As Integer

        '月始めの週index
        s月始め週index = DatePart(DateInterval.WeekOfYear, FCLib.fc.d日付関係.月初(_My当月), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        '指定日付の週INdex
        o何週目Idx = DatePart(DateInterval.WeekOfYear, DateSerial(FCLib.fc.d日付関係.西暦Y_Int(_My当月), FCLib.fc.d日付関係.西暦M_Int(_My当月), i日付), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        '
        o何週目Idx = (o何週目Idx - s月始め週index) + 1
        ' The weekday index comes from 曜日_Index with True, the same call that calc週IndexTo日付 uses
        ' for the 1st, which keeps the two conversions inverse to each other.
        o何曜日Idx = FCLib.fc.d日付関係.曜日_Index(DateSerial(FCLib.fc.d日付関係.西暦Y_Int(_My当月), FCLib.fc.d日付関係.西暦M_Int(_My当月), i日付), True)

    End Sub
    ''' <summary>
    ''' Turns a grid cell back into a day of the month, or 0 when the cell lies before the 1st or
    ''' after the last day; drawBackImage leaves 0 cells without a date row.
    ''' </summary>
    Private Sub calc週IndexTo日付(ByVal i何週目idx As Integer, ByVal i何曜日idx As Integer, ByRef o日付 As Integer)

        Dim s月始め週index As Integer
        Dim s月末 As Integer
        Dim s月始め曜日Idx As Integer

        ' Reset first so every early exit reports 0.
        o日付 = 0

        '月始めの週index
        s月始め週index = DatePart(DateInterval.WeekOfYear, FCLib.fc.d日付関係.月初(_My当月), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        '月始めの曜日
        s月始め曜日Idx = FCLib.fc.d日付関係.曜日_Index(FCLib.fc.d日付関係.月初(_My当月), True)

        ' A week index below 1 never holds a day.
        If i何週目idx < 1 Then Exit Sub

        If i何週目idx = 1 Then

            '最初の週
            If i何曜日idx < s月始め曜日Idx Then Exit Sub
            ' In week 1 the day is the distance from the 1st's column. Example: with the 1st in
            ' column 4, column 6 gives day 3 and columns 1 to 3 give 0.
            o日付 = (i何曜日idx - s月始め曜日Idx) + 1

        Else
            '二週目以降
            '月終わり
            s月末 = FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(_My当月))

            '曜日を考慮して
            o日付 = ((i何週目idx - 1) * 7) + (i何曜日idx - s月始め曜日Idx) + 1
            ' Later weeks add 7 per week. Example: in a 31-day month whose 1st is in column 7,
            ' week 6 column 1 gives 35+1-7+1 = 30 and column 2 gives 31. Column 3 gives 32, which
            ' is past the month end and becomes 0.
            If s月末 < o日付 Then
                '月末最終の週の制御外
                o日付 = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds mListカレンダー from the view manager's list for _My当月. Each day from 1 to the month end
    ''' is mapped to its cell, then every schedule covering that day is placed in it. Period
    ''' schedules overwrite slot 0, the bar in the date row; other schedules take the first free
    ''' slot from 1 to 8. Only slots 1 to 3 are drawn, and a filled slot 4 makes drawBackImage show
    ''' an asterisk.
    ''' </summary>
    Private Sub setCalendarData()

        'カレンダー用所得スケジュールデータ作成
        Const cカレンダー形式_最大セル数 As Integer = 8
        ' ReDim discards the previous grid. Bounds are inclusive, giving weeks 0..6, weekdays 0..7
        ' and slots 0..8; week 0 is never produced for a day of the month.
        ReDim mListカレンダー(6, 7, cカレンダー形式_最大セル数)
        Dim idxWeek As Integer = 0
        Dim idxDayW As Integer = 0
        Dim s月末 As Integer = 0
        Dim s月始め週index As Integer
        '月末日付取得
        s月末 = FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(_My当月))

        'フィックス（２週目以降の計算用）
        '月始まりの週INdex
        s月始め週index = DatePart(DateInterval.WeekOfYear, FCLib.fc.d日付関係.月初(_My当月), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

        ' Days are walked in order, so for a given cell the slots fill in list order.
        For i As Integer = 1 To s月末
            calc日付To週Index(i, idxWeek, idxDayW)
            ' A Nothing list leaves the grid empty.
            If Not Me._My表示ViewManager.表示用スケジュールリスト Is Nothing Then
                For Each sd As c表示用スケジュール_共通 In Me._My表示ViewManager.表示用スケジュールリスト
                    With sd
                        Dim Is期間あり_スケジュール As Boolean
                        Dim 対象_サービス種類 As Integer

                        対象_サービス種類 = fc.ToInt(.対象_サービス種類, False)

                        'Is期間あり判定   --> 対象施設=862及び861なら「true」その他なら「false」
                        If .Is福祉用具 Then Continue For
                        ' Welfare-equipment entries were skipped just above and never reach the
                        ' grid. Whether an entry is a period schedule (slot 0, repeated on every
                        ' day it spans) comes from the schedule itself, unless overridden below.
                        Is期間あり_スケジュール = .Is期間あり_スケジュール
                        'ADD 2017/08/04
                        If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                            ' When either licensed edition is active, short-term-use small-scale
                            ' schedules are forced to be point schedules, so they go into the
                            ' numbered slots instead of the slot-0 bar.
                            If c請求_基本.Is小規模系短期利用スケジュール(対象_サービス種類) Then Is期間あり_スケジュール = False
                        End If
                        'ADD END 2017/08/04

                        '2009/02/25未判定で１日で終わらないもの
                        If Is期間あり_スケジュール = False AndAlso fc.d日付関係.日付D_Int(.サービス開始日時) <> fc.d日付関係.日付D_Int(.サービス終了日時) Then
                            ' A point schedule whose start and end fall on different days appears
                            ' only on its start day and is passed over on every other day. The
                            ' comparison uses the day of the month only.
                            If i <> fc.d日付関係.日付D_Int(.サービス開始日時) Then
                                Continue For
                            End If
                        End If

                        ' These are day-of-month numbers, the same kind as the loop counter and
                        ' the month end, so the range test below works within the shown month.
                        Dim tS開始日付 As Integer = FCLib.fc.d日付関係.日付D_Int(sd.サービス開始日時)
                        Dim tS終了日付 As Integer = FCLib.fc.d日付関係.日付D_Int(sd.サービス終了日時)
                        ' An end day smaller than the start day, as when the end falls in the next
                        ' month, is moved to start+1 so the schedule still covers its start day.
                        ' Example: start 30 and end 2 becomes 30 to 31.
                        If tS終了日付 < tS開始日付 Then tS終了日付 = tS開始日付 + 1
                        If tS開始日付 <= i And i <= tS終了日付 Then

                            ' For a period schedule the body runs once and writes slot 0.
                            ' Otherwise the loop looks through slots 1 to 8 for the first empty
                            ' one, and a ninth entry on the same day is not placed.
                            For iCnt As Integer = 1 To cカレンダー形式_最大セル数

                                If (Is期間あり_スケジュール) Then
                                    '一箇所のみ(日)
                                    If tS開始日付 <> i Then
                                        ' Later days get a clone that carries the original's 更新キー
                                        ' in カレンダー用_Org_更新キー. Each clone keeps its own drawn
                                        ' rectangle for hit testing, while SelectSchedule can
                                        ' still match the whole span by the original key.
                                        Dim s As New c表示用スケジュール_共通
                                        s.Clone(sd)
                                        s.カレンダー用_Org_更新キー = sd.更新キー
                                        ' Slot 0 is overwritten, so if two period schedules cover
                                        ' the same day only the later one in the list is shown
                                        ' there.
                                        mListカレンダー(idxWeek, idxDayW, 0) = s
                                    Else
                                        ' The start day holds the original object itself, marked
                                        ' with its own key, so the same Org-key match finds it
                                        ' too.
                                        mListカレンダー(idxWeek, idxDayW, 0) = sd
                                        sd.カレンダー用_Org_更新キー = sd.更新キー
                                    End If
                                    Exit For
                                Else
                                    ' First free slot wins; later entries for the same day go
                                    ' further down.
                                    If mListカレンダー(idxWeek, idxDayW, iCnt) Is Nothing Then
                                        mListカレンダー(idxWeek, idxDayW, iCnt) = sd
                                        Exit For
                                    End If
                                End If
                            Next

                        End If

                    End With
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Redraws PictureBox1 only, which raises its Paint event and so runs showAllTimeSchedule.
    ''' </summary>
    Public Overrides Sub Refresh()
        Me.PictureBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Paints the whole month. The background goes first so that the entry buttons land on top of
    ''' the cell bands.
    ''' </summary>
    Private Sub showAllTimeSchedule(ByVal g As Graphics)

        drawBackImage(g)

        ' Same cell height formula as drawBackImage, so entries line up with the bands: 57 with
        ' the default height of 14.
        Dim stopTop As Integer = (Me._MyDayHeight + 1) + (Me._MyDayHeight * 3)
        Dim stopLeft As Integer = Me._MyDayWidth

        'カレンダー用所得スケジュールデータ作成
        Dim stop0 As Integer = 0
        Dim sleft0 As Integer
        For week As Integer = 1 To 6
            ' Cells start one pixel down for the outer border; with the defaults week 2 starts at
            ' y 58 and each column's buttons start at x (column-1)*102+2.
            stop0 = ((week - 1) * stopTop) + 1
            For youbi As Integer = 1 To 7
                '
                sleft0 = ((youbi - 1) * stopLeft) + 1 + 1
                Dim stop1 As Integer = stop0
                '
                Dim sd As c表示用スケジュール_共通 = mListカレンダー(week, youbi, 0)

                ' The slot-0 bar sits in the date row and is 68 pixels wide, leaving the right
                ' part of the row for the day number that drawBackImage draws.
                If sd IsNot Nothing Then


                    '複数日以上の
                    draw短期系スケジュール(g, sd, sleft0, stop1, 68, Me._MyDayHeight)
                    ' The rectangle is stored here because draw短期系スケジュール does not store it, and
                    ' findスケジュールInポイント needs it.
                    sd.left = sleft0
                    sd.top = stop1
                    sd.width = 68
                    sd.height = Me._MyDayHeight

                End If
                '日付外ならば描画変数調整
                stop1 = stop1 + 1
                ' Entry rows start one pixel below the date row, one row apart. With the defaults,
                ' slots 1 to 3 start at cell top+15, +29 and +43, each 100 pixels wide. Drawing
                ' stops at the first empty slot, which matches setCalendarData filling slots in
                ' order from 1.
                For ii As Integer = 1 To 3
                    Dim sd2 As c表示用スケジュール_共通 = mListカレンダー(week, youbi, ii)
                    If sd2 Is Nothing Then Exit For
                    stop1 = stop1 + Me._MyDayHeight
                    draw通常スケジュール(g, sd2, sleft0, stop1, stopLeft - 2, Me._MyDayHeight)
                Next

            Next

        Next

    End Sub
    ''' <summary>
    ''' Draws the slot-0 bar of a period schedule as a 3D button, coloured and labelled by the first
    ''' two characters of the service type.
    ''' </summary>
    Private Sub draw短期系スケジュール(ByVal g As Graphics, ByVal sd As c表示用スケジュール_共通 _
                            , ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer)

        Dim サービス種類 As String
        Dim name As String

        With sd
            サービス種類 = Mid(.対象_サービス種類, 1, 2)

            Dim DrawData As New FCLib.g3D_Data

            ' The small-scale types 73, 75 and 77 count only when that edition is licensed.
            Dim is小規模対象 As Boolean = False
            If fc.Is小規模多機能版_認証済み Then
                Select Case サービス種類
                    Case "73", "75", "77"
                        is小規模対象 = True
                End Select
            End If

            If is小規模対象 Then
                '初期加算
                Select Case sd.小規模多機能_サービス種別
                    ' Only the initial-addition kind gets its colours and label set here; any
                    ' other kind keeps the colours and text a new g3D_Data starts with.
                    Case Is = en.小規模多機能サービス種別.初期加算

                        '色番号にて色を求める
                        name = Format(c共通_各サービス.小規模多機能.小規模多機能サービス種別To予定管理色サービス種類(sd.小規模多機能_サービス種別), "00")

                        ' Colours are looked up by a two-digit colour number derived from the
                        ' kind, not by the service type.
                        DrawData.表面色 = PropIni_.SS_FaceColor(name, FCLib.en.定義_透明度.不透明, False)
                        DrawData.明影色 = PropIni_.SS_BrightShadowColor(name, FCLib.en.定義_透明度.不透明, False)
                        DrawData.暗影色 = PropIni_.SS_DarkShadowColor(name, FCLib.en.定義_透明度.不透明, False)
                        DrawData.文字列 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(fc.ToInt(サービス種類, False), sd.小規模多機能_サービス種別, False)

                End Select
                DrawData.文字色 = Color.Black
                DrawData.文字フォント = New Font("ＭＳ ゴシック", 8, FontStyle.Regular)
                DrawData.文字表示位置 = FCLib.en.表示位置.左中
                DrawData.文字表示Topマージン = 1
                ' Other-company schedules override the colours set above, in both branches.
                If sd.Is他社スケジュール Then
                    DrawData.表面色 = FCLib.PropIni.Get他社スケジュール_表面色()
                    DrawData.暗影色 = FCLib.PropIni.Get他社スケジュール_暗影色()
                    DrawData.明影色 = FCLib.PropIni.Get他社スケジュール_明影色()
                    DrawData.文字色 = FCLib.PropIni.Get他社スケジュール_文字色()
                End If

            Else

                '【show】2009/10/29
                '地域密着型の特定日無しの際の「減算行」     --> 表示無し 
                If sd.Is地域密着型_7X_減算行 Then Exit Sub

                ' Colours by service type. A medical visiting-nursing code that can be billed
                ' alone replaces only the face colour and keeps the type's shadow colours.
                DrawData.表面色 = PropIni_.SS_FaceColor(サービス種類, FCLib.en.定義_透明度.不透明, False)
                If Lib医療訪問看護.is医療_単独算定可能スケジュールコード(sd.サービスコード) Then DrawData.表面色 = mAdo_Welnolio.医療訪問看護_ボタン表面色  'ADD 2015/03/16     'ADD 2015/06/05
                DrawData.明影色 = PropIni_.SS_BrightShadowColor(サービス種類, FCLib.en.定義_透明度.不透明, False)
                DrawData.暗影色 = PropIni_.SS_DarkShadowColor(サービス種類, FCLib.en.定義_透明度.不透明, False)
                ' The label is the short service-type name, with 訪問介護看護 replaced by 定期巡回 on the
                ' next line.
                DrawData.文字列 = c請求_基本.Getサービス種類名称(サービス種類, en.Getサービス種類名称_オプション.短縮名, False)
                'MOD 2016/05/16 カレンダー表示名称は、もはや用が無いので、短期系の際ちょいリプレース
                DrawData.文字列 = Replace(DrawData.文字列, "訪問介護看護", "定期巡回")
                'MOD END 2016/05/16
                DrawData.文字色 = Color.Black
                DrawData.文字フォント = New Font("ＭＳ ゴシック", 8, FontStyle.Regular)

                DrawData.文字表示位置 = FCLib.en.表示位置.左中
                'MOD 2010/12/15 上部より【-1】された位置より描画指示の為
                DrawData.文字表示Topマージン = 1                    '2008/09/02
                If sd.Is他社スケジュール Then
                    '2011/07/19
                    DrawData.表面色 = FCLib.PropIni.Get他社スケジュール_表面色()
                    DrawData.暗影色 = FCLib.PropIni.Get他社スケジュール_暗影色()
                    DrawData.明影色 = FCLib.PropIni.Get他社スケジュール_明影色()
                    DrawData.文字色 = FCLib.PropIni.Get他社スケジュール_文字色()
                    'ADD END 2011/07/19
                End If

            End If

            ' Corner coordinates are inclusive, hence the -1: a 68-wide bar starting at x 2 ends
            ' at x 69.
            fc.gグラフィック関係.draw3Dボタン(g, left, top, (left + width - 1), (top + height - 1), DrawData)
            ' The font is created on each call and disposed right after drawing.
            DrawData.文字フォント.Dispose()

            '選択状態なら色を表示
            If .Isボタン_状態 = FCLib.en.ボタン_状態.選択状態 Then
                ' The blue selection frame is drawn one pixel inside the button, and only when the
                ' row is more than one pixel tall.
                If height > 1 Then fc.gグラフィック関係.draw四角形(g, left + 1, top + 1, (left + width - 1) - 1, (top + height - 1) - 1, Color.Blue, 1)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Draws one numbered-slot entry as a 3D button with a time text and a service label, and
    ''' records its rectangle for hit testing.
    ''' </summary>
    Private Sub draw通常スケジュール(ByVal g As Graphics, ByVal sd As c表示用スケジュール_共通 _
                            , ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer)

        Dim サービス種類 As String
        Dim name As String
        Dim bc As Color
        Dim sName As String
        Dim sTime As String

        With sd
            サービス種類 = Mid(.対象_サービス種類, 1, 2)

#If DEBUG_ERR_MSG Then
            ' Debug builds only: checks that the start is not after the end.
            fc._Assert((sd.サービス開始日時 <= sd.サービス終了日時), "カレンダービュー：draw通常スケジュール() " _
                       & "開始・終了時間が矛盾 S=" & sd.サービス開始日時 & " E=" & sd.サービス終了日時)
#End If
            ' The time text is the start and end times joined by '-'. A hospital-ride entry shows
            ' only its start time, with the label 通院乗降.
            sTime = fc.d日付関係.時間HM(.サービス開始日時, False)
            sName = ""
            name = FCLib.fc.d日付関係.時間HM(.サービス開始日時, False)
            If .Is通院乗降 Then
                name = name & " (通乗)"
                sName = "通院乗降"
            Else
                name = name & "-" & fc.d日付関係.時間HM(.サービス終了日時, False)
                sTime = sTime & "-" & fc.d日付関係.時間HM(.サービス終了日時, False)
            End If
            ' Non-insured entries with no set time show no time, which moves the label to the left
            ' edge when drawn.
            If .Is保険外_時間指定なし_スケジュール Then sTime = ""

            'Is小規模多機能版_認証済みでボタン
            Dim DrawData As New FCLib.g3D_Data
            ' Unlike the slot-0 bar, short-term-use small-scale types also count here; these are
            ' the schedules that setCalendarData sends to the numbered slots.
            Dim is小規模対象 As Boolean = False
            If fc.Is小規模多機能版_認証済み Then

                Select Case サービス種類
                    Case "73", "75", "77"
                        is小規模対象 = True
                    Case Else
                        If c請求_基本.Is小規模系短期利用スケジュール(fc.ToInt(サービス種類, False)) Then is小規模対象 = True

                End Select

            End If

            If is小規模対象 Then

                '色番号にて色を求める
                Dim 色サービス種類 As String
                色サービス種類 = Format(c共通_各サービス.小規模多機能.小規模多機能サービス種別To予定管理色サービス種類(sd.小規模多機能_サービス種別), "00")

                DrawData.表面色 = PropIni_.SS_FaceColor(色サービス種類, FCLib.en.定義_透明度.不透明, False)
                DrawData.明影色 = PropIni_.SS_BrightShadowColor(色サービス種類, FCLib.en.定義_透明度.不透明, False)
                DrawData.暗影色 = PropIni_.SS_DarkShadowColor(色サービス種類, FCLib.en.定義_透明度.不透明, False)
                sName = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(fc.ToInt(サービス種類, False), sd.小規模多機能_サービス種別, False)

                ' Overnight and short-term-use kinds drop their time text.
                If (sd.小規模多機能_サービス種別 = en.小規模多機能サービス種別.宿泊 OrElse sd.小規模多機能_サービス種別 = en.小規模多機能サービス種別.短期利用) Then

                    sTime = ""

                End If
            Else
                'MOD 2015/01/30
                sName = c請求_基本.Getサービス種類名称(サービス種類, en.Getサービス種類名称_オプション.カレンダー表示名称, False)
                name = name & " " & c請求_基本.Getサービス種類名称(サービス種類, en.Getサービス種類名称_オプション.短縮名, False)
                'MOD end 2015/01/30

                'MOD 2015/03/16 医療訪問看護系の場合カスタマイズする
                If mAdo_Welnolio.Is医療訪問看護_サービスコード(サービス種類, sd.サービスコード) Then
                    ' Medical visiting-nursing entries take all three button colours from their
                    ' own settings instead of the service-type colours.
                    DrawData.表面色 = mAdo_Welnolio.医療訪問看護_ボタン表面色
                    DrawData.明影色 = mAdo_Welnolio.医療訪問看護_ボタン左上色
                    DrawData.暗影色 = mAdo_Welnolio.医療訪問看護_ボタン右下色
                Else
                    DrawData.表面色 = PropIni_.SS_FaceColor(サービス種類, FCLib.en.定義_透明度.不透明, False)
                    DrawData.明影色 = PropIni_.SS_BrightShadowColor(サービス種類, FCLib.en.定義_透明度.不透明, False)
                    DrawData.暗影色 = PropIni_.SS_DarkShadowColor(サービス種類, FCLib.en.定義_透明度.不透明, False)
                End If
                'MOD end 2015/03/16

            End If

            'MOD 2016/05/16 カレンダー表示名称は、もはや用が無いので、短期系の際ちょいリプレース
            sName = Replace(sName, "訪問介護看護", "定期巡回")
            'MOD END 2016/05/16
            DrawData.文字列 = ""
            ' The button itself gets no text. The labels are drawn afterwards with draw文字列, so
            ' they appear on top at positions set here.
            DrawData.文字色 = Color.Black
            DrawData.文字フォント = New Font("ＭＳ Ｐゴシック", 8, FontStyle.Regular)

            DrawData.文字表示位置 = FCLib.en.表示位置.右上表示
            DrawData.文字表示X座標 = -3

            If sd.Is他社スケジュール Then
                '2011/07/19
                DrawData.表面色 = FCLib.PropIni.Get他社スケジュール_表面色()
                DrawData.暗影色 = FCLib.PropIni.Get他社スケジュール_暗影色()
                DrawData.明影色 = FCLib.PropIni.Get他社スケジュール_明影色()
                DrawData.文字色 = FCLib.PropIni.Get他社スケジュール_文字色()
                'ADD END 2011/07/19
            End If

            ' Inclusive corners, as in draw短期系スケジュール.
            fc.gグラフィック関係.draw3Dボタン(g, left, top, (left + width - 1), (top + height - 1), DrawData)

            ' Unlike draw短期系スケジュール, this method stores the rectangle itself.
            .left = left
            .top = top
            .width = width
            .height = height

            ' The labels use the button's text colour, so other-company entries get their own text
            ' colour.
            bc = DrawData.文字色
            '開始時間表示のための調整  2016/11/30
            If sTime = "" Then
                ' With no time text, the label starts at left+2. Otherwise the time starts at the
                ' left edge and the label at left+56, which leaves the time about 56 pixels.
                fc.gグラフィック関係.draw文字列(g, left + 2, _
                                                   top + 2, sName, bc, "ＭＳ Ｐゴシック", 8, False)
            Else
                fc.gグラフィック関係.draw文字列(g, left + 0, _
                                                   top + 2, sTime, bc, "ＭＳ Ｐゴシック", 8, False)

                fc.gグラフィック関係.draw文字列(g, left + 2 + 54, _
                                                   top + 2, sName, bc, "ＭＳ Ｐゴシック", 8, False)
                '--------------------------------------------
            End If

            DrawData.文字フォント.Dispose()
            '選択状態なら色を表示
            If .Isボタン_状態 = FCLib.en.ボタン_状態.選択状態 Then
                If height > 1 Then fc.gグラフィック関係.draw四角形(g, left + 1, top + 1, (left + width - 1) - 1, (top + height - 1) - 1, Color.Blue, 1)
            End If
        End With


    End Sub

    ''' <summary>
    ''' Paints the empty grid: frame and cell lines, then for each real day a gradient date row with
    ''' the day number and three lighter entry bands, then the month watermark in the bottom-right
    ''' cell.
    ''' </summary>
    Private Sub drawBackImage(ByVal g As Graphics)
        'セル毎に取るべきマージンは？とりあえず0で無くざっくり計算
        Dim stopTop As Integer = (Me._MyDayHeight + 1) + (Me._MyDayHeight * 3)
        Dim stopLeft As Integer = Me._MyDayWidth
        Dim bc As Color
        ' Three entry bands per cell, the same three slots that showAllTimeSchedule draws; slot
        ' idx+1, the fourth, signals overflow.
        Dim idx As Integer = 3  'Init...
        ' Kept at 0, so the subtractions that use it currently change nothing.
        Const stop_空き間隔 As Integer = 0

        '枠色   SS_BackColorを設定
        Dim ssBack_枠線色 As Color = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(168, Byte), Integer))
        '上部日付表示部
        Dim ss_日付表示上部 As Color = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(202, Byte), Integer))
        '日付区切り枠
        Dim ss_日付内枠 As Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        '上部日付グラフィック すり
        Dim ss_日付色A As Color = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(237, Byte), Integer))
        Dim ss_日付色B As Color = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(222, Byte), Integer))
        Dim ss_日付色A_下 As Color = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim ss_日付色B_下 As Color = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(244, Byte), Integer))
        '日付色
        Dim ss_日付祝日 As Color = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(68, Byte), Integer))
        Dim ss_日付土曜 As Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(248, Byte), Integer))

#If True Then
        Dim stop0 As Integer = 0
        Dim sleft0 As Integer

        ' Whole area: seven columns plus one pixel wide and six cell heights tall, filled white
        ' with a frame in the border colour.
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, stopLeft * 7 + 1, stopTop * 6, ssBack_枠線色, Color.White, 1)

        For week As Integer = 1 To 6


            stop0 = ((week - 1) * stopTop) + 1

            For youbi As Integer = 1 To 7
                '描画変数初期化
                sleft0 = ((youbi - 1) * stopLeft) + 1
                'セル下部線描画
                fc.gグラフィック関係.draw直線(g, sleft0, (stop0 + stopTop) - 1, sleft0 + stopLeft - 1, (stop0 + stopTop) - 1, ssBack_枠線色, 1)
                '次セル向こう側左線
                fc.gグラフィック関係.draw直線(g, sleft0 + stopLeft - 1, stop0, sleft0 + stopLeft - 1, (stop0 + stopTop) - 1, ssBack_枠線色, 1)

                '曜日ライン描画
                bc = Color.Black

                'スケジュール存在の有無
                Dim idxDay As Integer = 0
                '
                calc週IndexTo日付(week, youbi, idxDay)
                ' Cells outside the month get only their grid lines.
                If 0 < idxDay Then

                    'ここで祝日を演算！
                    Dim isHoliday As Boolean = mCashManager.Holiday.IsHoliday(DateSerial(FCLib.fc.d日付関係.西暦Y_Int(_My当月), FCLib.fc.d日付関係.西暦M_Int(_My当月), idxDay))

                    ' Day cells are shifted one pixel right, matching the +1+1 left offset of the
                    ' entry buttons.
                    sleft0 = sleft0 + 1 '1-->2008/07/09

                    ' Holidays are red in any column; otherwise column 1 is red and column 7 uses
                    ' the Saturday blue.
                    If Not isHoliday Then
                        If youbi = 1 Then bc = ss_日付祝日
                        If youbi = 7 Then bc = ss_日付土曜
                    Else
                        bc = ss_日付祝日
                    End If

                    Dim iStop As Integer
                    iStop = stop0 + stop_空き間隔
                    fc.gグラフィック関係.draw四角形_グラデーション(g, sleft0, iStop, sleft0 + stopLeft - 3, iStop + Me._MyDayHeight - stop_空き間隔, ss_日付色B, ss_日付色A)
                    fc.gグラフィック関係.draw直線(g, sleft0, (iStop + Me._MyDayHeight) - stop_空き間隔, sleft0 + stopLeft - 3, (iStop + Me._MyDayHeight) - stop_空き間隔, ss_日付表示上部, 1)

                    ' The day number starts 25 pixels left of the cell's right edge, or 30 for
                    ' two-digit days so the wider text ends at about the same place.
                    Dim iOffset As Integer = 25
                    If 9 < idxDay Then iOffset = iOffset + 5

                    fc.gグラフィック関係.draw文字列(g, (sleft0 + stopLeft) - iOffset, stop0 + 2, CStr(idxDay), bc)

                    Dim ev As c表示用スケジュール_共通
                    ' Slot 4 is the first slot that is not drawn, so an asterisk here means more
                    ' than three entries were placed on this day and some are hidden.
                    ev = mListカレンダー(week, youbi, idx + 1)
                    If ev IsNot Nothing Then fc.gグラフィック関係.draw文字列(g, (sleft0 + stopLeft) - 13, stop0 + 2, "*")

                    iStop = iStop + 1
                    ' Three bands, each one row tall, below the date row. The last band's bottom
                    ' line uses the darker border colour and the inner ones the lighter separator.
                    For d As Integer = 1 To idx

                        iStop = iStop + Me._MyDayHeight
                        fc.gグラフィック関係.draw四角形_グラデーション(g, sleft0, iStop, sleft0 + stopLeft - 3, iStop + Me._MyDayHeight - 1 - stop_空き間隔, ss_日付色B_下, ss_日付色A_下)

                        If Not d < idx Then
                            bc = ssBack_枠線色
                        Else
                            bc = ss_日付内枠
                        End If

                        fc.gグラフィック関係.draw直線(g, sleft0, (iStop + Me._MyDayHeight) - 1, (sleft0 + stopLeft - 1) - 1, (iStop + Me._MyDayHeight) - 1, bc, 1)

                    Next

                End If
                'ここで月表示！
                If (week = 6 AndAlso youbi = 7) Then

                    ' The watermark goes in the last cell of week 6 whether or not that cell holds
                    ' a day. It is translucent grey, or translucent red when _Myエラー月表示 is set.
                    Dim ss_日付月 As Color = System.Drawing.Color.FromArgb(64, 0, 0, 0)
                    If Me._Myエラー月表示 Then
                        ss_日付月 = System.Drawing.Color.FromArgb(128, 255, 0, 0)      '赤透過色
                    End If

                    'MOD 2010/03/02
                    'MOD 2010/10/10    タイルポジションをちょい弱にしてみた20→10
                    Dim fnt As Font = New Font("ＭＳ ゴシック", 30, FontStyle.Regular)
                    Dim s As String
                    Dim sz As SizeF
                    s = "月"
                    sz = fc.gグラフィック関係.calc文字列_高さと幅(g, s, fnt)
                    ' Right-aligned using measured widths: 月 ends 10 pixels from the cell's right
                    ' edge, and the month number is placed 4 pixels to its left.
                    fc.gグラフィック関係.draw文字列(g, CInt(sleft0 + stopLeft - sz.Width - 10), stop0 + 12, s, ss_日付月, fnt)
                    fnt.Dispose()

                    fnt = New Font("Times New Roman", 40, FontStyle.Bold)
                    Dim sz2 As SizeF
                    ' Month number without a leading zero.
                    s = CStr(fc.ToInt(Format(Me._My当月, "M"), False))
                    sz2 = fc.gグラフィック関係.calc文字列_高さと幅(g, s, fnt)
                    'MOD 2009/09/18
                    fc.gグラフィック関係.draw文字列(g, CInt(sleft0 + stopLeft - sz.Width - sz2.Width - 10 - 4), stop0, s, ss_日付月, fnt)
                    fnt.Dispose()

                End If

            Next

        Next
#End If
    End Sub
    ''' <param name="g"></param>
    ''' <param name="sd"></param>
    ''' <param name="is表示モード"></param>
    ''' <remarks></remarks>
    Private Sub showTimeSchedule(ByVal g As Graphics, ByRef sd As c表示用スケジュール_共通 _
                                 , Optional ByVal is表示モード As FCLib.en.スケジュール_表示モード = FCLib.en.スケジュール_表示モード.一般)

        With sd

        End With

    End Sub

    '----------------------
    ' イベント処理
    '----------------------
    ''' <summary>
    ''' スケジュールの左上【ドット数】を【時間】に変換
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function calcドット数To時間() As c表示用スケジュール_共通

        Dim str As c表示用スケジュール_共通 = Nothing
        MsgBox("calcドット数To時間() 未作成")
        Return str

    End Function
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

        ' Nothing is drawn in the designer; at run time each repaint draws everything again from
        ' mListカレンダー.
        If fc._Isデザインモード() = True Then Exit Sub

        showAllTimeSchedule(e.Graphics)

    End Sub

    '=== MyMethodHandle (Tail code) =========================================================
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Dim clickObj As c表示用スケジュール_共通
        Debug.Print("カレンダー形式 MouseDown では、「表示のみ」のみサポート")
        ' Click hit testing is done by the view manager, not by findスケジュールInポイント; its result goes
        ' straight into _MyClick.
        clickObj = Me._My表示ViewManager.MouseDown(False, sender, e.Button, e.Location.X, e.Location.Y)
        RaiseEvent _MyClick(Me, clickObj)
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

        'マウス移動のイベント
        With Me
            Dim str As c表示用スケジュール_共通
            Dim str2 As String

            ' The tooltip is shown again only when its text changes, so moving within one entry
            ' does not reopen it.
            str = .findスケジュールInポイント(e.Location.X, e.Location.Y)
            If str IsNot Nothing Then

                str2 = c表示用スケジュール_共通.Makeツールチップ情報(str)
                If str2 <> Me.mToolTipText Then
                    Me.mToolTipText = str2
                    ' Offset from the pointer so the tip does not sit under it.
                    Me.ToolTip1.Show(str2, Me.PictureBox1, e.X + 5, e.Y + 10)
                End If
            Else
                Me.mToolTipText = ""
                Me.ToolTip1.Hide(Me.PictureBox1)
            End If
        End With
    End Sub
    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        'マウス移動のイベント
        With Me
            ' Clearing the cached text makes the next hover over the same entry show its tooltip
            ' again.
            Me.mToolTipText = ""
            Me.ToolTip1.Hide(Me.PictureBox1)
        End With
    End Sub
    ' ビュー
    Private Function findスケジュールInポイント(ByVal x As Integer, ByVal y As Integer) As c表示用スケジュール_共通
        '指定ポイントからスケジュールを見つけ出し、戻り値として返す
        Dim sd As c表示用スケジュール_共通
        Dim sd0 As c表示用スケジュール_共通
        Dim isHit As Boolean
        ' Returns Nothing when no list has been loaded.
        If Me._My表示ViewManager.表示用スケジュールリスト Is Nothing Then Return Nothing

        ' For Each walks every element of the three-dimensional array, skipping empty positions,
        ' and returns the first entry whose stored rectangle contains the point. Bounds are
        ' inclusive: left 2 with width 100 covers x 2 to 101.
        For Each sd0 In Me.mListカレンダー
            If sd0 Is Nothing Then Continue For
            sd = sd0
            With sd
                isHit = (.left <= x And x <= (.left + .width - 1)) And _
                        (.top <= y And y <= ((.top + .height - 1)))
                If isHit Then
                    Return sd0
                End If
            End With
        Next

        Return Nothing

    End Function
    '=== MyMethodHandle (Tail code) =========================================================
    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        ' Mouse-up only writes a debug trace.
        Debug.Print("カレンダー形式 MouseUP では、「表示のみ」のみサポート")
    End Sub

End Class
