' A user control that paints a scrollable seven-row grid of the merged plan (予定) and actual (実績)
' service rows in 利用提供票_予定と実績マージ済み_リスト and turns mouse actions on it into events for the host
' form. Each visible row is built from four picture boxes: a heading with service name, times and
' office, a units box, a 31-day button strip and a count box. Every handler finds its list row as
' the scrollbar value plus the number fc.ToInt returns for the last character of the box name,
' minus one. The day-strip Paint must run before hit-testing, because it records each day button's
' rectangle in mボタン座標, which MouseMove reads to set the focused day that MouseUp then acts on.
' Shared (static) members hold marker days, such as office switch, care-level change and
' unit-overflow days, which every instance draws as vertical lines.
Imports FCLib
''' <summary>
''' The four picture-box arrays are filled in Load, which must run before any Paint handler, because
''' the handlers index those arrays and mボタン座標 by visible row number.
''' </summary>
Public Class Myビュー_提供票

#Region "DelegateDefinition"
    '----------------------------------------------------------------
    '   イベントのデリゲート宣言
    '----------------------------------------------------------------

    Public Event _MyClick(sender As Object, clickObj As c請求_基本, Isプランまたは実績 As FCLib.en.プランまたは実績)

    ''' <summary>
    ''' Raised from the context menu only after the user confirms the delete prompt, carrying the
    ''' selected row's active-side record.
    ''' </summary>
    Public Event _MyDelTeikyohyo(sender As Object, clickObj As c請求_基本)

    ''' <summary>
    ''' Raised from a day-button MouseUp before _MyDayClick; a handler that sets isCancel to True
    ''' stops _MyDayClick and makes this control restore the record's original start and end times.
    ''' </summary>
    Public Event _MyDayClicking(ByVal sender As Object, ByVal clickObj As c請求_基本, ByVal action As en.提供票_日付ボタン, ByRef isCancel As Boolean)
    Public Event _MyDayClick(ByVal sender As Object, ByVal clickObj As c請求_基本, ByVal action As en.提供票_日付ボタン)

    ''' <summary>
    ''' Raised while hovering the day strip with a schedule whose only filled field is the hovered
    ''' day's start date, or with Nothing when the pointer is not over a button or leaves the strip.
    ''' </summary>
    Public Event _MyFocus(sender As Object, clickObj As c表示用スケジュール_共通)

    Public Event _MyChanged(sender As Object)

    Public Event _MyWheel(e As MouseEventArgs)

#End Region
#Region "プロパティ１　施設および自身"

    ''' <summary>
    ''' Width in pixels of one day column; 31 columns × 21 = 651, which is exactly the width Load
    ''' gives each day-strip box.
    ''' </summary>
    Public _MyDayWidth As Integer = 21
    ''' <summary>
    ''' Height of one sub-row, plan above and actual below, so actual-side text is drawn 18 pixels
    ''' lower than plan-side text.
    ''' </summary>
    Public _MyTimeHeight As Integer = 18

    ''' <summary>
    ''' The displayed month; only its year and month are used, to build each day's date with
    ''' DateSerial and to draw the large month label.
    ''' </summary>
    Public _My当月 As New Date
    ''' <summary>
    ''' サービス提供票ビュー 予定のリスト
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Form管理クラスでセット時に提供票データも再構築すること</remarks>
    Private m利用提供票_予定と実績マージ済み_リスト As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)

    ''' <summary>
    ''' In design mode the getter returns Nothing; otherwise it never returns Nothing, because a
    ''' missing list is replaced by a new empty one, so callers can read Count safely.
    ''' </summary>
    Public Property 利用提供票_予定と実績マージ済み_リスト As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)
        Get
            If fc._Isデザインモード() Then Return Nothing
            If Me.m利用提供票_予定と実績マージ済み_リスト Is Nothing Then
                Me.m利用提供票_予定と実績マージ済み_リスト = New List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)
            End If
            Return Me.m利用提供票_予定と実績マージ済み_リスト
        End Get
        Set(value As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行))
            Me.m利用提供票_予定と実績マージ済み_リスト = value

            ' A newly assigned list always clears the error-month flag, so the red month label has
            ' to be set again after each assignment.
            Me._Myエラー月表示 = False
        End Set
    End Property
    ''' <summary>
    ''' When True, the month label on the last row is drawn in translucent red instead of
    ''' translucent black.
    ''' </summary>
    Public _Myエラー月表示 As Boolean
    ''' <summary>
    ''' Inclusive day ranges, such as 3 to 10, that get a special background fill; they are only
    ''' read when the medical-visit debug setting is on, and 0 to 0 covers no day.
    ''' </summary>
    Public _My医療訪問看護_背景色変更_開始日付1 As Integer
    Public _My医療訪問看護_背景色変更_終了日付1 As Integer
    Public _My医療訪問看護_背景色変更_開始日付2 As Integer
    Public _My医療訪問看護_背景色変更_終了日付2 As Integer

    ''' <summary>
    ''' 実 表示のとき True
    ''' </summary>
    ''' <remarks></remarks>
    Private mIs実回数の表示 As Boolean
    ''' <summary>
    ''' Switches the count box, the count comparison colours and the count tooltip between index 0
    ''' and index 8 of 公費含む回数.
    ''' </summary>
    Public Property Is実回数の表示 As Boolean
        Get
            Return Me.mIs実回数の表示
        End Get
        Set(value As Boolean)
            Me.mIs実回数の表示 = value
        End Set
    End Property

    ''' <summary>
    ''' ボタン表示位置の設定
    ''' </summary>
    ''' <remarks></remarks>
    Public _My提供票_ボタン表示 As FCLib.en.提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.予定表示


    ''' <summary>
    ''' Reads and writes the scrollbar directly; the setter ignores any value below 0 or not below
    ''' Maximum, so with 10 rows (Maximum 9) it accepts 0 to 8.
    ''' </summary>
    Public Property _MyTopOfIndex As Integer
        Get
            Return Me.scrl提供票.Value
        End Get
        Set(value As Integer)
            If 0 <= value AndAlso value < Me.scrl提供票.Maximum Then
                Me.scrl提供票.Value = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Rectangle of each clickable day button, indexed by visible row 0–6 and day 1–31 (day index 0
    ''' stays unused); a width of -1 marks a day with no button, which the hit test skips.
    ''' </summary>
    Private mボタン座標(,) As System.Drawing.Rectangle

    ''' <summary>
    ''' Row and day of the button under the mouse; a day of 0 means none, and MouseUp returns at
    ''' once in that case.
    ''' </summary>
    Private mPicNameNo_フォーカス As Integer
    Private mDay_フォーカスボタン As Integer

#End Region

#Region "プロパティ２　ビュー固有情報"
    Private mTopOfIndex As Integer = 0

    ''' <summary>
    ''' ビュー上の各部のPictureボックス
    ''' </summary>
    ''' <remarks></remarks>
    Private ctls見出し() As PictureBox
    ''' <summary>
    ''' These arrays hold the same boxes in row order 1 to 7, so array index k must match a box
    ''' whose name number is k+1, as notifyFocus assumes.
    ''' </summary>
    Private ctls単位数() As PictureBox
    Private ctls日付() As PictureBox
    Private ctls回数() As PictureBox

#End Region

#Region "デザイン情報　"
    ''' <summary>
    ''' Face, light-edge and dark-edge colours for the 3D frames drawn behind the heading and units
    ''' boxes.
    ''' </summary>
    Private m表面色 As Color = Color.FromArgb(234, 238, 240)
    Private m明影色 As Color = Color.FromArgb(244, 248, 251)
    Private m暗影色 As Color = Color.FromArgb(203, 203, 203)

    Private mサービス名称_文字色 As Color = Color.Black
    Private m事業所_文字色 As Color = Color.FromArgb(0, 128, 0)
    Private mオプション行_文字色 As Color = Color.Gray

    ''' <summary>
    ''' The focus colour replaces the heading face colour while the mouse is over that heading.
    ''' </summary>
    Private mフォーカス色 As Color = Color.FromArgb(240, 248, 255)
    Private m選択色 As Color = Color.FromArgb(230, 243, 255)
#End Region

#Region "デザイン　定数"
    ''' <summary>
    ''' 予定と実績 背景色 グラデーション
    ''' </summary>
    ''' <remarks></remarks>
    Private mグラデーション_明るい色 As Color = Color.FromArgb(246, 248, 251)
    Private mグラデーション_暗い色 As Color = Color.FromArgb(233, 237, 241)
    ''' <summary>
    ''' 予定と実績 境界色
    ''' </summary>
    ''' <remarks></remarks>
    Private m予定と実績_境界色 As Color = Color.FromArgb(203, 203, 203)
    ''' <summary>
    ''' Visible row count; Load overwrites it with the number of heading boxes, and it serves as the
    ''' scrollbar's LargeChange and the limit for enabling scrolling.
    ''' </summary>
    Private m行数 As Integer = 7
    ''' <summary>
    ''' The y coordinate that splits the plan band from the actual band in the count box and the day
    ''' strip.
    ''' </summary>
    Private m予定と実績_高さ As Integer = 18 '通常（横線の座標y2）
#End Region

#Region "サービス提供データのビュー上の表示"
    ''' <summary>
    ''' Days of the month on which a green vertical line is drawn at the left edge of that day
    ''' column; 0 means no line.
    ''' </summary>
    Public Shared Property _My居宅支援事業所_切替り日付1 As Integer
    Public Shared Property _My居宅支援事業所_切替り日付2 As Integer
    Public Shared ReadOnly Property _My居宅支援事業所_切替り色 As Color
        Get
            Return Color.Green
        End Get
    End Property
    ''' <summary>
    ''' Shared per service-type store of the overflow day; it may be set to Nothing, so every
    ''' accessor recreates it before use.
    ''' </summary>
    Private Shared m単位数超過日List As New _SS(Of Integer)(True)
    ''' <summary>
    ''' The key is cut to its first two characters on both read and write, so "1511" and "15"
    ''' address the same entry.
    ''' </summary>
    Public Shared Property _My単位数超過の翌日(iサービス種類 As String) As Integer
        Get
            iサービス種類 = Mid(iサービス種類, 1, 2)
            If m単位数超過日List Is Nothing Then
                m単位数超過日List = New _SS(Of Integer)(True)
            End If
            Return m単位数超過日List(iサービス種類)
        End Get
        Set(value As Integer)
            iサービス種類 = Mid(iサービス種類, 1, 2)
            If "" = iサービス種類 OrElse m単位数超過日List Is Nothing Then m単位数超過日List = New _SS(Of Integer)(True)
            m単位数超過日List(iサービス種類) = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored pairs through GetList_サービス提供分のみ. The setter always starts from
    ''' a new store and writes keys exactly as given, without the two-character cut, so Nothing
    ''' simply clears all entries.
    ''' </summary>
    Public Shared Property _My単位数超過の翌日List() As List(Of KeyValuePair(Of String, Integer))
        Get
            If m単位数超過日List Is Nothing Then
                m単位数超過日List = New _SS(Of Integer)(True)
            End If
            Return m単位数超過日List.GetList_サービス提供分のみ(False, True)
        End Get
        Set(value As List(Of KeyValuePair(Of String, Integer)))
            m単位数超過日List = New _SS(Of Integer)(True)
            If value Is Nothing Then
                Return
            End If
            For Each kv In value
                m単位数超過日List(kv.Key) = kv.Value
            Next
        End Set
    End Property
    ''' <summary>
    ''' Colour of the overflow marker lines drawn across every row of the day strip.
    ''' </summary>
    Public Shared ReadOnly Property _My単位数超過日_色 As Color
        Get
            Return Color.FromArgb(192, 0, 0)
        End Get
    End Property
    Private Shared m要介護度変更日 As Integer = 0
    ''' <summary>
    ''' Day of the month with the care-level change marker line; 0 disables the line.
    ''' </summary>
    Public Shared Property _My要介護度変更日 As Integer
        Get
            Return m要介護度変更日
        End Get
        Set(value As Integer)
            m要介護度変更日 = value
        End Set
    End Property
    Public Shared ReadOnly Property _My要介護度変更日_色 As Color
        Get
            Return Color.FromArgb(172, 190, 202 + 2)
        End Get
    End Property
    ''' <summary>
    ''' Each day number in this list gets a vertical line at the left edge of its column; an empty
    ''' list draws nothing.
    ''' </summary>
    Public Shared Property _My日割開始日リスト As New List(Of Integer)
    Public Shared ReadOnly Property _My日割開始日_色 As Color
        Get
            Return Color.FromArgb(187, 223, 224)
        End Get
    End Property
    ''' <summary>
    ''' Clears the shared marker state before a new person or month is shown; setting the overflow
    ''' store to Nothing is enough because every accessor recreates it when needed.
    ''' </summary>
    Public Shared Sub s_Resetビュー各表示ライン()
        _My居宅支援事業所_切替り日付1 = 0
        _My居宅支援事業所_切替り日付2 = 0
        m単位数超過日List = Nothing
        m単位数超過日List = Nothing
        m要介護度変更日 = 0

    End Sub
#End Region

    ''' <summary>
    ''' Binds the designer boxes into the row arrays and lays them out edge to edge. The scrollbar
    ''' stays disabled here, with Maximum 0, until a heading Paint computes the real range from the
    ''' list.
    ''' </summary>
    Private Sub Myビュー_提供票_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim PicMidashi() As PictureBox =
            New PictureBox() {Me.pic見出し1, Me.pic見出し2, Me.pic見出し3, Me.pic見出し4, Me.pic見出し5, Me.pic見出し6, Me.pic見出し7}
        Dim PicTanni() As PictureBox =
            New PictureBox() {Me.pic単位数1, Me.pic単位数2, Me.pic単位数3, Me.pic単位数4, Me.pic単位数5, Me.pic単位数6, Me.pic単位数7}
        Dim PicNissu() As PictureBox =
            New PictureBox() {Me.pic日付1, Me.pic日付2, Me.pic日付3, Me.pic日付4, Me.pic日付5, Me.pic日付6, Me.pic日付7}
        Dim PicKaisu() As PictureBox =
            New PictureBox() {Me.pic回数1, Me.pic回数2, Me.pic回数3, Me.pic回数4, Me.pic回数5, Me.pic回数6, Me.pic回数7}

        c表示用スケジュール_共通.IsInDrag = 0
        Me.m行数 = PicMidashi.Length
        ReDim Me.ctls見出し(PicMidashi.Length - 1)
        ReDim Me.ctls単位数(PicTanni.Length - 1)
        ReDim Me.ctls日付(PicNissu.Length - 1)
        ReDim Me.ctls回数(PicKaisu.Length - 1)
        ' Sized 7 × 32 so days can be indexed 1 to 31 directly.
        ReDim Me.mボタン座標(Me.m行数 - 1, 31)    '1～31

        With Me
            .Width = 1
            .Height = 1
            With .scrl提供票
                .Minimum = 0
                .Maximum = 0
                .Value = 0
                .SmallChange = 1
                .Enabled = False
            End With

            ' With these sizes each row is laid out as heading x 0–166, units from 167, day strip
            ' from 232 (651 wide) and count from 884 (one pixel gap); rows are stacked every 38
            ' pixels, so row 7 starts at y 228.
            Dim top As Integer = 0
            Dim midashi_height As Integer = 38
            Dim midashi_width As Integer = 167
            Dim tanni_width As Integer = 65
            Dim nissu_width As Integer = 651
            Dim kaisu_width As Integer = 30

            For index As Integer = 0 To Me.ctls見出し.Length - 1

                Me.ctls見出し(index) = PicMidashi(index)
                Me.ctls単位数(index) = PicTanni(index)
                Me.ctls日付(index) = PicNissu(index)
                Me.ctls回数(index) = PicKaisu(index)

                With Me.ctls見出し(index)
                    .Top = top
                    .Width = midashi_width
                    .Left = 0
                    .Height = midashi_height
                End With

                With Me.ctls単位数(index)
                    .Top = top
                    .Width = tanni_width
                    .Left = Me.ctls見出し(index).Left + Me.ctls見出し(index).Width + 0
                End With

                With Me.ctls日付(index)
                    .Top = top
                    .Width = nissu_width
                    .Left = 0 + Me.ctls単位数(index).Left + Me.ctls単位数(index).Width + 0
                End With

                With Me.ctls回数(index)
                    .Top = top
                    .Width = kaisu_width
                    .Left = 1 + Me.ctls日付(index).Left + Me.ctls日付(index).Width + 0
                End With

                top = top + (midashi_height + 0)
            Next
        End With

    End Sub
    ''' <summary>
    ''' Records which heading is under the mouse and repaints that row's four boxes; only the
    ''' heading Paint reads mFocus見出し, to give the hovered heading the focus colour.
    ''' </summary>
    Private Sub notifyFocus(wPic見出し As PictureBox, isFocus As Boolean)
        If isFocus Then
            Me.mFocus見出し = wPic見出し
        Else
            Me.mFocus見出し = Nothing
            Me.mFocus単位数 = Nothing
            Me.mFocus日付 = Nothing
            Me.mFocus回数 = Nothing
        End If

        ' Out-of-range values skip the repaint, so a box whose number does not map to a row only
        ' has its focus fields cleared or set.
        Dim ix As Integer = fc.ToInt(Mid(wPic見出し.Name, Len(wPic見出し.Name)), False) - 1
        If 0 <= ix AndAlso ix < Me.ctls見出し.Length Then
            wPic見出し.Refresh()
            If isFocus Then
                Me.mFocus単位数 = Me.ctls単位数(ix)
                Me.mFocus日付 = Me.ctls日付(ix)
                Me.mFocus回数 = Me.ctls回数(ix)
            End If
            Me.ctls単位数(ix).Refresh()
            Me.ctls日付(ix).Refresh()
            Me.ctls回数(ix).Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Selects the clicked row for the blue frame and the context menu. Rows flagged as option,
    ''' special-area or improvement-addition rows, and terminal-care main rows, cannot be selected.
    ''' A left press also arms mMouseDownFlag, which the double-click handler requires.
    ''' </summary>
    Private Sub pic見出し1_MouseDown(sender As Object, e As MouseEventArgs) Handles pic見出し1.MouseDown,
                                                                                     pic見出し2.MouseDown, pic見出し3.MouseDown, pic見出し4.MouseDown, pic見出し5.MouseDown,
                                                                                     pic見出し6.MouseDown, pic見出し7.MouseDown
        Dim wPic見出し As PictureBox = CType(sender, PictureBox)
        Me.mSelected行 = -1
        ' For example, a box whose name number is 2 with the scroll value at 4 gives list index 5;
        ' the check below drops indexes past the end of the list.
        Dim MPNO As Integer = Me.scrl提供票.Value + fc.ToInt(Mid(wPic見出し.Name, Len(wPic見出し.Name)), False) - 1
        If 0 <= MPNO AndAlso MPNO < Me.利用提供票_予定と実績マージ済み_リスト.Count Then
            If Me.利用提供票_予定と実績マージ済み_リスト(MPNO).Isオプション行Or特地中山間処遇改善加算行 Then
                Return
            End If
            If Me.利用提供票_予定と実績マージ済み_リスト(MPNO).予定_提供票.Is訪問看護_ターミナルケア本体行 Then
                Return
            End If
            Me.mSelected行 = MPNO
            ' Every row is repainted because the previously selected row may be any other visible
            ' row, and its blue frame has to disappear.
            For index As Integer = 0 To ctls見出し.Length - 1
                Me.ctls見出し(index).Refresh()
                Me.ctls単位数(index).Refresh()
                Me.ctls日付(index).Refresh()
                Me.ctls回数(index).Refresh()
            Next
        End If

        ' The menu opens only for a selectable row, so the delete handler can rely on mSelected行
        ' being a valid index.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If 0 <= Me.mSelected行 Then
                Me.ContextMenuStrip1.Show(wPic見出し, e.X, e.Y)
            End If
        Else
            Me.mMouseDownFlag = True
        End If

    End Sub
    ''' <summary>
    ''' Clearing the flag on leave means a double-click that began outside this heading cannot raise
    ''' _MyClick.
    ''' </summary>
    Private Sub pic見出し1_MouseLeave(sender As Object, e As EventArgs) Handles pic見出し1.MouseLeave,
                                                                                 pic見出し2.MouseLeave, pic見出し3.MouseLeave, pic見出し4.MouseLeave, pic見出し5.MouseLeave,
                                                                                 pic見出し6.MouseLeave, pic見出し7.MouseLeave

        Dim wPic見出し As PictureBox = CType(sender, PictureBox)
        Me.ToolTip1.Hide(wPic見出し)
        Call Me.notifyFocus(wPic見出し, False)
        Me.mMouseDownFlag = False
    End Sub
    ''' <summary>
    ''' Hovering a heading moves the focus highlight and, only while Shift is held, shows a
    ''' 30-second tooltip built from the row's schedule details; rows past the end of the list just
    ''' hide the tooltip.
    ''' </summary>
    Private Sub pic見出し1_MouseMove(sender As Object, e As MouseEventArgs) Handles pic見出し1.MouseMove,
                                                                                     pic見出し2.MouseMove, pic見出し3.MouseMove, pic見出し4.MouseMove, pic見出し5.MouseMove,
                                                                                     pic見出し6.MouseMove, pic見出し7.MouseMove
        Dim wPic見出し As PictureBox = CType(sender, PictureBox)
        Call Me.notifyFocus(wPic見出し, True)

        Dim MPNO As Integer = Me.scrl提供票.Value + fc.ToInt(Mid(wPic見出し.Name, Len(wPic見出し.Name)), False) - 1
        If 0 <= MPNO AndAlso MPNO < Me.利用提供票_予定と実績マージ済み_リスト.Count Then

            Dim wData As c請求_基本 = Me.利用提供票_予定と実績マージ済み_リスト(MPNO).予定_提供票
            ' A row that exists only on the actual side has an empty office key on its plan
            ' record, so the actual record supplies the details instead.
            If "" = wData.FK_事業所 Then
                wData = Me.利用提供票_予定と実績マージ済み_リスト(MPNO).実績_提供票
            End If

            Dim sd表示 As New c表示用スケジュール_共通
            With sd表示
                .FK_サービス事業所 = wData.FK_事業所
                .サービス開始日時 = wData.サービス開始_日時
                .サービス終了日時 = wData.サービス終了_日時
                .日割_開始日付 = wData.日割_サービス開始日付
                .日割_終了日付 = wData.日割_サービス終了日付
                .対象_サービス種類 = wData.サービス種類
                .Is通院乗降 = wData.Is通院乗降

                Dim csi As cCashJigyosyo
                ' The office cache gives the per-service-type office name and phone number for the
                ' tooltip.
                csi = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                .サービス種類別_サービス事業所名 = csi.GetKobetuMeisyo(.対象_サービス種類)
                .サービス事業所_Tel = csi.TEL

                .サービスコード名称 = wData.サービス名称
                .サービスコード = wData.サービスコード
                ' Start month and insurer number are copied only for the two 総合事業 variants tested
                ' here; other rows leave them unset.
                If wData.is総合事業_独自定率 OrElse wData.is総合事業_独自定額 Then
                    .適用開始年月 = wData._対象_総合事業_適用開始年月
                    .証記載保険者番号 = wData._対象_総合事業_保険者番号
                End If

                ' The first matching flag decides the kind; initial-addition and reduction rows
                ' are also marked as period schedules so the tooltip builder can treat them that
                ' way.
                If wData.Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                    .小規模多機能_サービス種別 = en.小規模多機能サービス種別.通所

                ElseIf wData.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 Then
                    .小規模多機能_サービス種別 = en.小規模多機能サービス種別.訪問

                ElseIf wData.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 Then
                    .小規模多機能_サービス種別 = en.小規模多機能サービス種別.複合型サービス_訪問看護

                ElseIf wData.Is小規模多機能_提供票ビュー用_サービス種別_宿泊 Then
                    .小規模多機能_サービス種別 = en.小規模多機能サービス種別.宿泊
                ElseIf wData.Is小規模多機能_提供票ビュー用_サービス種別_看取り Then
                    .小規模多機能_サービス種別 = en.小規模多機能サービス種別.看取り


                ElseIf wData.Is地域密着型_7X_初期加算行 OrElse wData.Is地域密着型_7X_減算独立行 Then
                    .Is小規模多機能_期間あり_スケジュール = True
                    If wData.Is地域密着型_7X_初期加算行 Then
                        .小規模多機能_サービス種別 = en.小規模多機能サービス種別.初期加算

                    ElseIf wData.Is地域密着型_7X_減算独立行 Then
                        If wData.Is小規模多機能_77_医療訪問看護減算日割 Then
                            .小規模多機能_サービス種別 = en.小規模多機能サービス種別.医療訪問看護減算日割
                        Else
                            .小規模多機能_サービス種別 = en.小規模多機能サービス種別.訪問看護特別指示減算
                        End If
                    End If
                End If
            End With

            If My.Computer.Keyboard.ShiftKeyDown Then
                If Not wData.Isオプション行 Then
                    Dim ツールチップ情報 As String
                    ツールチップ情報 = c表示用スケジュール_共通.Makeツールチップ情報(sd表示)
                    Me.ToolTip1.Show(ツールチップ情報, wPic見出し, e.X + 5, e.Y + 10, 30000)
                End If
            End If
        Else
            Me.ToolTip1.Hide(wPic見出し)
        End If

    End Sub
    ''' <summary>
    ''' Releasing the button disarms the double-click path, so only a double-click whose second
    ''' press has not yet been released can raise _MyClick.
    ''' </summary>
    Private Sub pic見出し1_MouseUp(sender As Object, e As MouseEventArgs) Handles pic見出し1.MouseUp, pic見出し2.MouseUp, pic見出し3.MouseUp, pic見出し4.MouseUp, pic見出し5.MouseUp,
              pic見出し6.MouseUp, pic見出し7.MouseUp
        Dim wPic見出し As PictureBox = CType(sender, PictureBox)

        Dim MPNO As Integer = Me.scrl提供票.Value + fc.ToInt(Mid(wPic見出し.Name, Len(wPic見出し.Name)), False) - 1

        Me.mMouseDownFlag = False
    End Sub
    ''' <summary>
    ''' In WinForms MouseDoubleClick fires after the second MouseDown and before its MouseUp, so
    ''' mMouseDownFlag is still set from a left press. A right double-click never sets it and so
    ''' raises nothing.
    ''' </summary>
    Private Sub pic見出し_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles pic見出し1.MouseDoubleClick, pic見出し2.MouseDoubleClick, pic見出し3.MouseDoubleClick, pic見出し4.MouseDoubleClick, pic見出し5.MouseDoubleClick,
        pic見出し6.MouseDoubleClick, pic見出し7.MouseDoubleClick
        Me.mIs直前にDoubleClickEventあり = True

        Dim wPic見出し As PictureBox = CType(sender, PictureBox)
        Dim MPNO As Integer = Me.scrl提供票.Value + fc.ToInt(Mid(wPic見出し.Name, Len(wPic見出し.Name)), False) - 1
        If Me.mMouseDownFlag Then
            If 0 <= MPNO AndAlso MPNO < Me.利用提供票_予定と実績マージ済み_リスト.Count Then


                ' In actual mode the actual record is sent; if it has no 更新キー the row has no
                ' actual yet, so the plan record is passed through Clone完全, given the plan's key
                ' and sent as 予定, letting the user start from the plan.
                If Me._My提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.実績表示 Then
                    Dim オリジナルはどちらだったのか As FCLib.en.プランまたは実績

                    '実績（実績がなければ予定を編集可能にする）
                    オリジナルはどちらだったのか = FCLib.en.プランまたは実績.実績

                    Dim data As c請求_基本
                    data = Me.利用提供票_予定と実績マージ済み_リスト(MPNO).実績_提供票
                    If "" = data.更新キー Then
                        data = c請求_基本.Clone完全(Me.利用提供票_予定と実績マージ済み_リスト(MPNO).予定_提供票)
                        data.更新キー = Me.利用提供票_予定と実績マージ済み_リスト(MPNO).予定_提供票.更新キー

                        オリジナルはどちらだったのか = FCLib.en.プランまたは実績.予定
                    End If

                    RaiseEvent _MyClick(wPic見出し, data, オリジナルはどちらだったのか)


                Else
                    ' Plan mode mirrors the actual branch: a row with no plan key sends the cloned
                    ' actual record, keeps the actual's key and reports the source as 実績.
                    Dim オリジナルはどちらだったのか As FCLib.en.プランまたは実績

                    '予定   （予定がなければ実績を編集可能にする）
                    オリジナルはどちらだったのか = FCLib.en.プランまたは実績.予定

                    Dim data As c請求_基本 = Me.利用提供票_予定と実績マージ済み_リスト(MPNO).予定_提供票
                    If "" = data.更新キー Then
                        data = c請求_基本.Clone完全(Me.利用提供票_予定と実績マージ済み_リスト(MPNO).実績_提供票)
                        data.更新キー = Me.利用提供票_予定と実績マージ済み_リスト(MPNO).実績_提供票.更新キー

                        オリジナルはどちらだったのか = FCLib.en.プランまたは実績.実績
                    End If

                    RaiseEvent _MyClick(wPic見出し, data, オリジナルはどちらだったのか)

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Paints one heading. It draws the frame first so empty rows still look like cells, then the
    ''' service name sized to fit, the code label, the start and end times, the office colour swatch
    ''' and name, and the minutes. At the end it resizes the scrollbar from the list count, so
    ''' scrolling only becomes available once a heading has painted.
    ''' </summary>
    Private Sub pic見出し_Paint(sender As Object, e As PaintEventArgs) Handles pic見出し1.Paint, pic見出し2.Paint, pic見出し3.Paint, pic見出し4.Paint, pic見出し5.Paint,
        pic見出し6.Paint, pic見出し7.Paint
        Dim g As Graphics = e.Graphics

        Dim wPic見出し As PictureBox = CType(sender, PictureBox)
        Dim MPNO As Integer = Me.scrl提供票.Value + fc.ToInt(Mid(wPic見出し.Name, Len(wPic見出し.Name)), False) - 1

        Dim dd3 As New g3D_Data()
        With dd3
            .表面色 = Me.m表面色
            .明影色 = Me.m明影色
            .暗影色 = Me.m暗影色
        End With
        fc.gグラフィック関係.draw3D矩形(g, 0, 0, wPic見出し.Width - 1, wPic見出し.Height - 1, dd3)
        fc.gグラフィック関係.draw直線(g, wPic見出し.Width - 1, 0, wPic見出し.Width - 1, wPic見出し.Height - 1, Color.FromArgb(168, 168, 168), 1)
        If fc._Isデザインモード() Then
            fc.gグラフィック関係.draw文字列(g, 3, 2, wPic見出し.Name, Me.mサービス名称_文字色)
            Return
        End If

        If 0 <= MPNO AndAlso MPNO < Me.利用提供票_予定と実績マージ済み_リスト.Count Then

            ' As in the tooltip, the plan record is used unless its office key is empty, in which
            ' case the actual record is shown.
            Dim wData As c請求_基本 = Me.利用提供票_予定と実績マージ済み_リスト(MPNO).予定_提供票
            If "" = wData.FK_事業所 Then
                wData = Me.利用提供票_予定と実績マージ済み_リスト(MPNO).実績_提供票
            End If


            Dim strInfo1 As String = ""
            Dim strInfo2 As String = ""
            Dim is医療訪問看護_ターミナルケア_訪問看護基本療養費４ As Boolean = False
            With wData
                Dim サービス名称表示用 As String
                サービス名称表示用 = .サービス名称

                If 0 < InStr(サービス名称表示用, "生活") Then

                    サービス名称表示用 = サービス名称表示用
                End If
                ' With the licensed small multi-function edition, names of service types 73 and 75
                ' are shortened by swapping the keyword and prefixed with the kind. For example, a
                ' 通い row named "小規模多機能型居宅介護" becomes "(通)小多機能型居宅介護". Names that are improvement
                ' additions or contain "加算" are left unchanged.
                If fc.Is小規模多機能版_認証済み Then
                    Dim is小規模49単位的な処理が必要である As Boolean = False
                    Dim 小規模多機能キーワード As String = ""
                    Dim 小規模多機能置き換えキーワード As String = ""

                    If 73 = CInt(.サービス種類) Then
                        小規模多機能キーワード = "小規模多機能"
                        小規模多機能置き換えキーワード = "小多機能"
                        is小規模49単位的な処理が必要である = True

                    ElseIf 75 = CInt(.サービス種類) Then
                        小規模多機能キーワード = "予防小多機能型"
                        小規模多機能置き換えキーワード = "予小多機能"
                        is小規模49単位的な処理が必要である = True
                    End If

                    If c介護職員処遇改善_加算率.f_Is介護職員処遇改善加算(.サービス種類, .サービスコード) OrElse
                       0 < InStr(.サービス名称, "加算") Then
                    Else
                        If is小規模49単位的な処理が必要である Then
                            If .Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                                サービス名称表示用 = "(通)" + サービス名称表示用.Replace(小規模多機能キーワード, 小規模多機能置き換えキーワード)

                            ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 Then
                                サービス名称表示用 = "(訪)" + サービス名称表示用.Replace(小規模多機能キーワード, 小規模多機能置き換えキーワード)

                            ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_宿泊 Then
                                サービス名称表示用 = "(宿)" + サービス名称表示用.Replace(小規模多機能キーワード, 小規模多機能置き換えキーワード)

                            ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_看取り Then
                                サービス名称表示用 = "(看)" + サービス名称表示用.Replace(小規模多機能キーワード, 小規模多機能置き換えキーワード)
                            End If
                        End If
                    End If
                    ' Type 77 rows that are neither additions nor contain "減算" drop "サービス" once
                    ' the name is 12 characters or longer, then get a kind prefix; "(看)" is used
                    ' for both the nursing and end-of-life kinds.
                    If c介護職員処遇改善_加算率.f_Is介護職員処遇改善加算(.サービス種類, .サービスコード) OrElse
                       0 < InStr(.サービス名称, "加算") Then
                    ElseIf 0 >= InStr(.サービス名称, "減算") Then '減算用
                        If 77 = .intサービス種類 Then
                            If 12 <= Len(サービス名称表示用) Then
                                サービス名称表示用 = Replace(サービス名称表示用, "サービス", "")
                            End If
                            If .Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                                サービス名称表示用 = "(通)" + サービス名称表示用

                            ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 Then
                                サービス名称表示用 = "(介)" + サービス名称表示用

                            ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 Then
                                サービス名称表示用 = "(看)" + サービス名称表示用

                            ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_宿泊 Then
                                サービス名称表示用 = "(宿)" + サービス名称表示用
                            ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_看取り Then
                                サービス名称表示用 = "(看)" + サービス名称表示用
                            End If
                        End If
                    End If
                End If

                If mAdo_Welnolio.Is医療訪問看護_サービスコード(.サービス種類, .サービスコード) Then
                    is医療訪問看護_ターミナルケア_訪問看護基本療養費４ = True
                End If


                ' For type 99 the name comes from the charge master: a start month below 201910
                ' uses the older lookup, so a September 2019 start (201909) reads the old table.
                ' An empty charge code is shown as "*削除済み*".
                If 99 = fc.ToInt(.サービス種類, False) Then
                    Dim data As cデータ_登録_保険外サービスBase
                    data = Nothing

                    If fc.d日付関係.西暦YM_Int(.サービス開始_日時) < 201910 Then
                        data = mCashManager.Get保険外サービス情報(wData.保険外コード)
                    Else
                        data = mCashManager.Get保険外サービス情報_201910(wData.保険外コード)

                    End If
                    サービス名称表示用 = data.課金名称
                    If "" = data.課金コード Then サービス名称表示用 = "*削除済み*"
                End If


                Dim 色_サービス名称 As Color = Me.mサービス名称_文字色
                ' Option and addition rows are repainted with a bluish-grey face and grey text,
                ' and never show the focus colour or the selection frame.
                If .Isオプション行 OrElse
                   .Is特地加算行や中山間地域行 OrElse .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 Then
                    dd3.表面色 = Color.FromArgb(230, 232, 240)
                    dd3.暗影色 = Me.m暗影色
                    dd3.明影色 = Color.FromArgb(240, 240, 240)

                    fc.gグラフィック関係.draw3D矩形(g, 0, 0, wPic見出し.Width - 1, wPic見出し.Height - 1, dd3)
                    fc.gグラフィック関係.draw直線(g, wPic見出し.Width - 1, 0, wPic見出し.Width - 1, wPic見出し.Height - 1, Color.FromArgb(168, 168, 168), 1)

                    色_サービス名称 = Me.mオプション行_文字色

                Else
                    If Me.mFocus見出し IsNot Nothing AndAlso Me.mFocus見出し.Equals(wPic見出し) Then
                        dd3.表面色 = Me.mフォーカス色
                    End If
                    fc.gグラフィック関係.draw3D矩形(g, 0, 0, wPic見出し.Width - 1, wPic見出し.Height - 1, dd3)
                    fc.gグラフィック関係.draw直線(g, wPic見出し.Width - 1, 0, wPic見出し.Width - 1, wPic見出し.Height - 1, Color.FromArgb(168, 168, 168), 1)
                    ' mSelected行 holds a list index, not a box number, so the blue frame follows
                    ' the selected row when it scrolls.
                    If Me.mSelected行 = MPNO Then
                        fc.gグラフィック関係.draw四角形(g, 0, 0, wPic見出し.Width - 1 - 1, wPic見出し.Height - 1 - 1, Color.Blue, 1)
                    End If

                End If

                Dim 提供票用番号印刷 As String
                提供票用番号印刷 = "(" & Mid(.サービス種類, 1, 2) & .サービスコード & ")"
                If .Is保険外サービス Then
                    提供票用番号印刷 = "(" & .サービスコード & ")"
                End If

                ' Rows with home-visit minutes drop the code label because the minutes are printed
                ' in that area instead; medical visit-nursing codes drop it as well.
                If .訪問介護_実サービス時間数 > 0 AndAlso
                   (Not .Is特地加算行や中山間地域行) AndAlso
                   (Not .Is介護職員処遇改善加算行) AndAlso
                   (Not .Is介護職員等特定処遇改善加算行) Then
                    提供票用番号印刷 = ""
                End If
                If mAdo_Welnolio.Is医療訪問看護_サービスコード(.サービス種類, .サービスコード) Then
                    提供票用番号印刷 = ""
                End If

                ' Debug layout for welfare-equipment rows: the name starts at x 3 in 9, 8 or 7
                ' point, switching to 8 point at 28 bytes and 7 point at 32, with the product name
                ' cut to 20 half-width characters beneath it.
                If FCLib.PropIni.IsDebug_その他情報タブ表示 AndAlso .Is福祉用具 Then
                    Dim font_名称_18_半_36_10 As New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
                    Dim font_名称_20_半_40_8 As New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
                    Dim font_名称_24_半_48_6 As New System.Drawing.Font("ＭＳ ゴシック", 7.0!)

                    Dim font_名称 As System.Drawing.Font = font_名称_18_半_36_10
                    If 32 <= fc.s文字関係.ByteLengthFromString(サービス名称表示用) Then
                        font_名称 = font_名称_24_半_48_6

                    ElseIf 28 <= fc.s文字関係.ByteLengthFromString(サービス名称表示用) Then
                        font_名称 = font_名称_20_半_40_8
                    End If

                    fc.gグラフィック関係.draw文字列(g, 3, 2, サービス名称表示用, 色_サービス名称, font_名称)

                    '商品名
                    fc.gグラフィック関係.draw文字列(g, 3, 14, fc.s文字関係.Mid_半角文字数指定(.福祉用具用_商品名, 20, True), Me.mオプション行_文字色, "ＭＳ ゴシック", 8, False)

                    Dim yy_開始時刻表示のタテ値 As Integer = 15
                    If .Isオプション行 Then yy_開始時刻表示のタテ値 += 11
                    fc.gグラフィック関係.draw文字列(g, 116, yy_開始時刻表示のタテ値, 提供票用番号印刷, 色_サービス名称)

                    font_名称_18_半_36_10.Dispose()
                    font_名称_20_半_40_8.Dispose()
                    font_名称_24_半_48_6.Dispose()
                Else
                    ' Normal two-line layout. The first line holds up to 18 half-width characters
                    ' at 9 point, and longer names step down the font while allowing more per
                    ' line: 30+ bytes 8 point/20, 34+ 7 point/24, 40+ 6 point/28. For example a
                    ' 32-byte name uses 8 point, the first 20 half-width characters on line one
                    ' and the rest on line two.
                    If (Not .is総合事業_独自A2A6) AndAlso
                       (Not .is総合事業_独自定率) AndAlso
                       (Not .is総合事業_独自定額) Then

                        Dim font_名称_18_半_36_10 As New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
                        Dim font_名称_20_半_40_8 As New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
                        Dim font_名称_24_半_48_6 As New System.Drawing.Font("ＭＳ ゴシック", 7.0!)
                        Dim font_名称_28_半_56_6 As New System.Drawing.Font("ＭＳ ゴシック", 6.0!)

                        Dim S1 As String = fc.s文字関係.Mid_半角文字数指定(サービス名称表示用, 18, False)
                        Dim font_名称 As System.Drawing.Font = font_名称_18_半_36_10

                        If 40 <= fc.s文字関係.ByteLengthFromString(サービス名称表示用) Then
                            font_名称 = font_名称_28_半_56_6
                            S1 = fc.s文字関係.Mid_半角文字数指定(サービス名称表示用, 28, False)

                        ElseIf 34 <= fc.s文字関係.ByteLengthFromString(サービス名称表示用) Then
                            font_名称 = font_名称_24_半_48_6
                            S1 = fc.s文字関係.Mid_半角文字数指定(サービス名称表示用, 24, False)
                        ElseIf 30 <= fc.s文字関係.ByteLengthFromString(サービス名称表示用) Then
                            font_名称 = font_名称_20_半_40_8
                            S1 = fc.s文字関係.Mid_半角文字数指定(サービス名称表示用, 20, False)
                        End If

                        ' The second line is whatever follows the first line's character count, so
                        ' it may be empty for short names.
                        Dim S2 As String = Mid(サービス名称表示用, Len(S1) + 1)

                        fc.gグラフィック関係.draw文字列(g, 50, 2, S1, 色_サービス名称, font_名称)

                        Dim yy_サービス名称_2行目開始TOP As Integer = 15
                        Dim yy_開始時刻表示_TOP As Integer = 15
                        ' Option rows, other than same-building reduction and 共生型 rows, sit the
                        ' second line at y 16 and push the code label down to y 26; medical
                        ' visit-nursing rows sit the second line at y 18.
                        If .Isオプション行 AndAlso
                           (Not .Is同一建物減算1or2行) AndAlso
                           (Not .Is共生型行) Then

                            yy_サービス名称_2行目開始TOP = 16
                            yy_開始時刻表示_TOP += 11

                        ElseIf is医療訪問看護_ターミナルケア_訪問看護基本療養費４ Then
                            yy_サービス名称_2行目開始TOP = 18
                        End If


                        fc.gグラフィック関係.draw文字列(g, 50, yy_サービス名称_2行目開始TOP, S2, 色_サービス名称, font_名称)
                        fc.gグラフィック関係.draw文字列(g, 116, yy_開始時刻表示_TOP, 提供票用番号印刷, 色_サービス名称, font_名称_18_半_36_10)

                        ' The fonts are created on every paint, so each one is disposed here
                        ' before the handler moves on.
                        font_名称_18_半_36_10.Dispose()
                        font_名称_24_半_48_6.Dispose()
                        font_名称_20_半_40_8.Dispose()
                        font_名称_28_半_56_6.Dispose()

                    Else

                        Dim font_名称_18_半_36_10 As New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
                        Dim font_名称_20_半_40_8 As New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
                        Dim font_名称_24_半_48_6 As New System.Drawing.Font("ＭＳ ゴシック", 7.0!)
                        Dim font_名称_28_半_56_6 As New System.Drawing.Font("ＭＳ ゴシック", 6.0!)

                        サービス名称表示用 = Trim(サービス名称表示用)

                        Dim A1 As String = fc.s文字関係.Mid_半角文字数指定(サービス名称表示用, 18, False)
                        Dim A2 As String = ""
                        Dim A3 As String = ""
                        Dim font_名称 As System.Drawing.Font = font_名称_18_半_36_10

                        If 44 <= fc.s文字関係.ByteLengthFromString(サービス名称表示用) Then
                            font_名称 = font_名称_28_半_56_6
                            A1 = fc.s文字関係.Mid_半角文字数指定(サービス名称表示用, 28, False)
                            A2 = fc.s文字関係.Mid_半角文字数指定(サービス名称表示用.Substring(A1.Length), 28, False)

                        ElseIf 40 <= fc.s文字関係.ByteLengthFromString(サービス名称表示用) Then
                            font_名称 = font_名称_28_半_56_6
                            A1 = fc.s文字関係.Mid_半角文字数指定(サービス名称表示用, 28, False)
                        ElseIf 34 <= fc.s文字関係.ByteLengthFromString(サービス名称表示用) Then
                            font_名称 = font_名称_24_半_48_6
                            A1 = fc.s文字関係.Mid_半角文字数指定(サービス名称表示用, 24, False)
                        ElseIf 30 <= fc.s文字関係.ByteLengthFromString(サービス名称表示用) Then
                            font_名称 = font_名称_20_半_40_8
                            A1 = fc.s文字関係.Mid_半角文字数指定(サービス名称表示用, 20, False)
                        End If

                        ' A3 is the text left after A1 and A2, so with A2 empty it becomes the
                        ' second line at y 15.
                        A3 = Mid(サービス名称表示用, Len(A1 & A2) + 1)

                        Dim yy_開始時刻表示_TOP As Integer = 15
                        If .Isオプション行 Then
                            yy_開始時刻表示_TOP += 11
                        End If

                        If A2 = "" Then
                            fc.gグラフィック関係.draw文字列(g, 50, 2, A1, 色_サービス名称, font_名称)
                            fc.gグラフィック関係.draw文字列(g, 50, 15, A3, 色_サービス名称, font_名称)
                            fc.gグラフィック関係.draw文字列(g, 116, yy_開始時刻表示_TOP, 提供票用番号印刷, 色_サービス名称, font_名称_18_半_36_10)
                        Else
                            fc.gグラフィック関係.draw文字列(g, 50, 0, A1, 色_サービス名称, font_名称)
                            fc.gグラフィック関係.draw文字列(g, 50, 8, A2, 色_サービス名称, font_名称)
                            fc.gグラフィック関係.draw文字列(g, 50, 16, A3, 色_サービス名称, font_名称)
                            fc.gグラフィック関係.draw文字列(g, 116, yy_開始時刻表示_TOP + 1, 提供票用番号印刷, 色_サービス名称, font_名称_18_半_36_10)
                        End If
                        font_名称_18_半_36_10.Dispose()
                        font_名称_20_半_40_8.Dispose()
                        font_名称_24_半_48_6.Dispose()
                        font_名称_28_半_56_6.Dispose()
                    End If

                End If
                ' Times, swatch and office name appear on every non-option row and on the option
                ' variants listed here; plain option rows show only their name.
                If .Is同一建物減算1or2行 OrElse
                   .Is共生型行 OrElse
                   (Not .Isオプション行) OrElse
                   .Is特地加算行や中山間地域行 OrElse
                   .Is介護職員処遇改善加算行 OrElse
                   .Is介護職員等特定処遇改善加算行 Then

                    If .Is福祉用具 OrElse
                       .Is特地加算行や中山間地域行 OrElse
                       .Is介護職員処遇改善加算行 OrElse
                       .Is介護職員等特定処遇改善加算行 Then
                    ElseIf .Is市町村独自加算行 OrElse
                    .Is訪問看護特別指示減算 OrElse
                    .Is医療訪問看護減算日割 Then
                    ElseIf (0 <> Hour(.サービス開始_日時) OrElse 23 <> Hour(.サービス終了_日時)) AndAlso
                           (0 <> Hour(.サービス開始_日時) OrElse .サービス開始_日時 <> .サービス終了_日時) Then

                        If Not .Is単独算定可能スケジュール Then
                            strInfo1 = String.Format("{0}-", fc.d日付関係.時間HM(.サービス開始_日時, False))
                            ' The end time is printed only when it is set and later than the
                            ' start.
                            If Not FCLib.mAdo.isNullDate(.サービス終了_日時) AndAlso
                                .サービス開始_日時 < .サービス終了_日時 Then
                                strInfo2 = String.Format("{0}", fc.d日付関係.時間HM(.サービス終了_日時, False))
                            End If


                        End If
                    End If
                    fc.gグラフィック関係.draw文字列(g, 3, 2, strInfo1, Me.mサービス名称_文字色)
                    fc.gグラフィック関係.draw文字列(g, 11, 14, strInfo2, Me.mサービス名称_文字色)

                    ' The swatch colour comes from the first two type characters; for types 73 and
                    ' 75 in the licensed edition it borrows the colour configured for type codes
                    ' 15, 11 or 21, chosen by the row's kind.
                    Dim code2 As String = Mid(.サービス種類, 1, 2)
                    Dim is保険外通所系スケジュール As Boolean = False
                    If .Is保険外サービス AndAlso .Is通所系スケジュール Then
                        is保険外通所系スケジュール = True
                    End If
                    Dim 事業所色_Sika As Color = PropIni_.SS_FaceColor(code2, FCLib.en.定義_透明度.不透明, is保険外通所系スケジュール)
                    If fc.Is小規模多機能版_認証済み Then
                        If code2 = "73" OrElse
                           code2 = "75" Then

                            If .Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                                事業所色_Sika = PropIni_.SS_FaceColor("15", FCLib.en.定義_透明度.不透明, False)

                            ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 Then
                                事業所色_Sika = PropIni_.SS_FaceColor("11", FCLib.en.定義_透明度.不透明, False)
                            ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_宿泊 Then
                                事業所色_Sika = PropIni_.SS_FaceColor("21", FCLib.en.定義_透明度.不透明, False)
                            ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_看取り Then
                                事業所色_Sika = PropIni_.SS_FaceColor("21", FCLib.en.定義_透明度.不透明, False)
                            End If
                        End If
                    End If
                    fc.gグラフィック関係.draw四角形_塗りつぶし(g, 2, 25, 2 + 10, 25 + 10, 事業所色_Sika, 事業所色_Sika, 1)
                    fc.gグラフィック関係.draw文字列(g, 15, 27, .提供票や別表用_サービス種類用_事業所名, Me.m事業所_文字色, "ＭＳ ゴシック", 8, False)

                    ' A row with 45 home-visit minutes prints "(45分)" where the code label would
                    ' otherwise be.
                    If .訪問介護_実サービス時間数 > 0 AndAlso
                               (Not .Is特地加算行や中山間地域行) AndAlso
                               (Not .Is介護職員処遇改善加算行) AndAlso
                               (Not .Is介護職員等特定処遇改善加算行) Then

                        Dim S As String
                        S = String.Format("({0}分)", .訪問介護_実サービス時間数)
                        fc.gグラフィック関係.draw文字列(g, 115, 14, S, Me.mサービス名称_文字色)
                    End If
                End If
            End With

        End If

        ' Recomputed on every heading paint: with 10 rows Maximum becomes 9 and LargeChange 7, so
        ' the highest top index a user can scroll to is 9 − 7 + 1 = 3; with 7 rows or fewer the
        ' bar is disabled.
        Dim i As Integer = Me.利用提供票_予定と実績マージ済み_リスト.Count
        Me.scrl提供票.Maximum = Math.Max(0, i - 1)
        Me.scrl提供票.LargeChange = Me.m行数
        Me.scrl提供票.SmallChange = 1
        Me.scrl提供票.Enabled = i > Me.m行数
    End Sub

    ''' <summary>
    ''' Last tooltip text shown by the units and count boxes; a tooltip is re-shown only when its
    ''' text changes, so moving inside one box does not restart it.
    ''' </summary>
    Private mToolTipText As String = ""
    Private Sub pic単位数1_MouseLeave(sender As Object, e As EventArgs) Handles pic単位数1.MouseLeave, pic単位数2.MouseLeave, pic単位数3.MouseLeave, pic単位数4.MouseLeave, pic単位数5.MouseLeave, pic単位数6.MouseLeave, pic単位数7.MouseLeave
        Dim wPic単位数 As PictureBox = CType(sender, PictureBox)
        Me.ToolTip1.Hide(wPic単位数)
        Me.mToolTipText = ""
    End Sub
    Private Sub pic単位数1_MouseMove(sender As Object, e As MouseEventArgs) Handles pic単位数1.MouseMove, pic単位数2.MouseMove, pic単位数3.MouseMove, pic単位数4.MouseMove, pic単位数5.MouseMove, pic単位数6.MouseMove, pic単位数7.MouseMove
        Dim wPic単位数 As PictureBox = CType(sender, PictureBox)
        Dim idx As Integer = Me.scrl提供票.Value + fc.ToInt(Mid(wPic単位数.Name, Len(wPic単位数.Name)), False) - 1

        If 0 <= idx AndAlso idx < Me.利用提供票_予定と実績マージ済み_リスト.Count Then
            Dim data As c請求_基本
            Dim ToolTipText As String
            Dim 表示単位 As Integer
            Dim 表示回数 As String

            data = Me.利用提供票_予定と実績マージ済み_リスト(idx).予定_提供票
            表示単位 = data.割引後単位数
            If 0 = 表示単位 Then
                表示単位 = Me.利用提供票_予定と実績マージ済み_リスト(idx).実績_提供票.割引後単位数
                If 0 = 表示単位 Then
                    表示単位 = Me.利用提供票_予定と実績マージ済み_リスト(idx).実績_提供票.サービス単位数
                    If 0 = 表示単位 Then 表示単位 = data.サービス単位数
                End If
            End If
            Dim 単価Str予定 As String = fc.s文字関係.To文字列_半角文字数桁固定(Format(表示単位, "##,##0"), 6, False)

            表示回数 = CStr(data.公費含む回数(0)) 'サービス回数
            If data.Is福祉用具 Then
                表示回数 = "1"
            End If
            表示単位 = data.公費含むサービス単位数_金額(0) 'サービス回数 * サービス単位数
            If data.Is福祉用具 OrElse
                data.Is特地加算行や中山間地域行 OrElse
                data.Is介護職員処遇改善加算行 OrElse
                data.Is介護職員等特定処遇改善加算行 Then
                表示単位 += data.区分支給限度基準を超える単位数
                単価Str予定 = fc.s文字関係.To文字列_半角文字数桁固定(Format(表示単位, "##,##0"), 6, False)
            End If
            Dim 単位Str予定 As String = fc.s文字関係.To文字列_半角文字数桁固定(Format(表示単位, "##,##0"), 6, False) 'サービス回数 * サービス単位数
            If InStr(単位Str予定, ",") = 0 Then
                単位Str予定 = "  " & 単位Str予定
            End If
            ToolTipText = ("予定：" & Trim(単位Str予定) & "単位 = @" & Trim(単価Str予定) & " * " & Trim(表示回数) & "回(日)")
            Dim is医療訪問看護_ターミナルケア_訪問看護基本療養費４ As Boolean = False
            If mAdo_Welnolio.Is医療訪問看護_サービスコード(data.サービス種類, data.サービスコード) Then
                is医療訪問看護_ターミナルケア_訪問看護基本療養費４ = True
            End If

            ' The actual line keeps the price string worked out for the plan unless this actual
            ' record is a welfare or addition row.
            data = Me.利用提供票_予定と実績マージ済み_リスト(idx).実績_提供票
            表示回数 = CStr(data.公費含む回数(0)) 'サービス回数
            If data.Is福祉用具 Then
                表示回数 = "1"
            End If
            表示単位 = data.公費含むサービス単位数_金額(0) 'サービス回数 * サービス単位数
            If data.Is福祉用具 OrElse
                data.Is特地加算行や中山間地域行 OrElse
                data.Is介護職員処遇改善加算行 OrElse
                data.Is介護職員等特定処遇改善加算行 Then
                表示単位 += data.区分支給限度基準を超える単位数
                単価Str予定 = fc.s文字関係.To文字列_半角文字数桁固定(Format(表示単位, "##,##0"), 6, False)
            End If

            単位Str予定 = fc.s文字関係.To文字列_半角文字数桁固定(Format(表示単位, "##,##0"), 6, False) 'サービス回数 * サービス単位数
            If InStr(単位Str予定, ",") = 0 Then
                単位Str予定 = "  " & 単位Str予定
            End If
            ToolTipText = (ToolTipText & vbCr & "実績：" & Trim(単位Str予定) & "単位 = @" & Trim(単価Str予定) & " * " & Trim(表示回数) & "回(日)")
            If mAdo_Welnolio.Is医療訪問看護_サービスコード(data.サービス種類, data.サービスコード) Then
                is医療訪問看護_ターミナルケア_訪問看護基本療養費４ = True
            End If
            ' Medical rows show amount × count in yen; two specific codes use fixed amounts and a
            ' count of 2, as noted below.
            If is医療訪問看護_ターミナルケア_訪問看護基本療養費４ Then
                Dim 単位額 As Integer
                Dim 回数 As Integer

                data = Me.利用提供票_予定と実績マージ済み_リスト(idx).予定_提供票
                単位額 = data._医療_金額
                回数 = data.公費含む回数(0)
                If c月間スケジュール13_訪問看護.Code医療_退院時共同指導加算２ = data.サービスコード Then
                    '退院時共同指導加算２	退院時共同＋宿８０単位＝６０００							
                    単位額 = 6000
                    回数 = 2
                ElseIf c月間スケジュール13_訪問看護.Code医療_特別管理指導加算２ = data.サービスコード Then
                    '特別管理指導加算２	特指３＋宿１２単位＝２０００							
                    単位額 = 2000
                    回数 = 2
                End If
                ToolTipText = "予定：\" & Format(単位額, "#,##0") & " * " & CStr(回数) & "回(日)"

                data = Me.利用提供票_予定と実績マージ済み_リスト(idx).実績_提供票
                単位額 = data._医療_金額
                回数 = data.公費含む回数(0)
                If c月間スケジュール13_訪問看護.Code医療_退院時共同指導加算２ = data.サービスコード Then
                    '退院時共同指導加算２	退院時共同＋宿８０単位＝６０００							
                    単位額 = 6000
                    回数 = 2
                ElseIf c月間スケジュール13_訪問看護.Code医療_特別管理指導加算２ = data.サービスコード Then
                    '特別管理指導加算２	特指３＋宿１２単位＝２０００							
                    単位額 = 2000
                    回数 = 2
                End If
                ToolTipText = ToolTipText & vbCr & "実績：\" & Format(単位額, "#,##0") & " * " & CStr(回数) & "回(日)"
            End If
            ' Shown for 10 seconds, at a small offset from the pointer.
            If Me.mToolTipText <> ToolTipText Then
                Me.ToolTip1.Show(ToolTipText, wPic単位数, e.X + 5, e.Y + 10, 10000)
                Me.mToolTipText = ToolTipText
            End If
        Else
            Me.ToolTip1.Hide(wPic単位数)
            Me.mToolTipText = ""
        End If

    End Sub
    ''' <summary>
    ''' Paints plan units in the top band and actual units in the bottom band; the actual figure is
    ''' red when higher than the plan and blue when lower. For example plan 1,200 against actual
    ''' 1,350 is drawn red.
    ''' </summary>
    Private Sub pic単位数1_Paint(sender As Object, e As PaintEventArgs) Handles pic単位数1.Paint, pic単位数2.Paint, pic単位数3.Paint, pic単位数4.Paint, pic単位数5.Paint, pic単位数6.Paint, pic単位数7.Paint
        Dim g As Graphics = e.Graphics

        Dim wPic単位数 As PictureBox = CType(sender, PictureBox)
        Dim MPNO As Integer = Me.scrl提供票.Value + fc.ToInt(Mid(wPic単位数.Name, Len(wPic単位数.Name)), False) - 1

        Dim dd3 As New g3D_Data()
        With dd3
            .表面色 = Me.m表面色
            .明影色 = Me.m明影色
            .暗影色 = Me.m暗影色
        End With
        ' Every units box shares one size, so the first box's dimensions are used for the base
        ' frame.
        fc.gグラフィック関係.draw3D矩形(g, 0, 0, Me.pic単位数1.Width - 2, Me.pic単位数1.Height - 1, dd3)
        fc.gグラフィック関係.draw直線(g, Me.pic単位数1.Width - 1, 0, Me.pic単位数1.Width - 1, Me.pic単位数1.Height - 1, Color.FromArgb(168, 168, 168), 1)
        If fc._Isデザインモード() Then
            Return
        End If

        If 0 <= MPNO AndAlso MPNO < Me.利用提供票_予定と実績マージ済み_リスト.Count Then
            Dim 単位Str予定 As String
            Dim 単位Str実績 As String
            Dim 単位Int予定 As Integer = 0
            Dim 単位Int実績 As Integer = 0
            Dim 色_単位 As Color
            Dim data As c請求_基本

            data = Me.利用提供票_予定と実績マージ済み_リスト(MPNO).予定_提供票
            With data
                If .Isオプション行 Then

                Else
                    fc.gグラフィック関係.draw3D矩形(g, 0, 0, wPic単位数.Width - 1, wPic単位数.Height - 1, dd3)
                    fc.gグラフィック関係.draw直線(g, wPic単位数.Width - 1, 0, wPic単位数.Width - 1, wPic単位数.Height - 1, Color.FromArgb(168, 168, 168), 1)

                End If
                単位Int予定 = .公費含むサービス単位数_金額(0)
                ' Here only the addition rows add the over-limit units; welfare rows keep the
                ' plain total.
                If .Is福祉用具 Then
                ElseIf .Is特地加算行や中山間地域行 OrElse
                        .Is介護職員処遇改善加算行 OrElse
                        .Is介護職員等特定処遇改善加算行 Then
                    単位Int予定 += .区分支給限度基準を超える単位数
                End If
                ' Medical visit-nursing rows show amount × count, so 8,000 × 3 prints 24,000.
                If mAdo_Welnolio.Is医療訪問看護_サービスコード(.サービス種類, .サービスコード) Then
                    単位Int予定 = ._医療_金額 * .公費含む回数(0)
                End If

                単位Str予定 = String.Format("予 {0,6:##,##0}", 単位Int予定)
                色_単位 = Me.mサービス名称_文字色
                fc.gグラフィック関係.draw文字列(g, 4, 3, 単位Str予定, 色_単位)
            End With

            data = Me.利用提供票_予定と実績マージ済み_リスト(MPNO).実績_提供票
            With data
                単位Int実績 = .公費含むサービス単位数_金額(0)
                If .Is福祉用具 Then
                ElseIf .Is特地加算行や中山間地域行 OrElse
                        .Is介護職員処遇改善加算行 OrElse
                        .Is介護職員等特定処遇改善加算行 Then
                    単位Int実績 += .区分支給限度基準を超える単位数
                End If
                If mAdo_Welnolio.Is医療訪問看護_サービスコード(.サービス種類, .サービスコード) Then
                    単位Int実績 = ._医療_金額 * .公費含む回数(0)
                End If
                単位Str実績 = String.Format("実 {0,6:##,##0}", 単位Int実績)
                色_単位 = Me.mサービス名称_文字色
                If 単位Int実績 > 単位Int予定 Then
                    色_単位 = Color.FromArgb(192, 0, 0)
                ElseIf 単位Int実績 < 単位Int予定 Then
                    色_単位 = Color.FromArgb(0, 0, 192)
                End If
                fc.gグラフィック関係.draw文字列(g, 4, 3 + _MyTimeHeight, 単位Str実績, 色_単位)
            End With

        End If
    End Sub
    Private Sub pic回数1_MouseLeave(sender As Object, e As EventArgs) Handles pic回数1.MouseLeave, pic回数2.MouseLeave, pic回数3.MouseLeave, pic回数4.MouseLeave, pic回数5.MouseLeave, pic回数6.MouseLeave, pic回数7.MouseLeave
        Dim wPic回数 As PictureBox = CType(sender, PictureBox)
        Me.ToolTip1.Hide(wPic回数)
        Me.mToolTipText = ""
    End Sub
    ''' <summary>
    ''' The count tooltip reads index 8 of the plan when the pointer is in the upper part of the box
    ''' (y below 19) and of the actual otherwise.
    ''' </summary>
    Private Sub pic回数1_MouseMove(sender As Object, e As MouseEventArgs) Handles pic回数1.MouseMove, pic回数2.MouseMove, pic回数3.MouseMove, pic回数4.MouseMove, pic回数5.MouseMove, pic回数6.MouseMove, pic回数7.MouseMove
        Dim wPic回数 As PictureBox = CType(sender, PictureBox)
        Dim idx As Integer = Me.scrl提供票.Value + fc.ToInt(Mid(wPic回数.Name, Len(wPic回数.Name)), False) - 1

        If 0 <= idx AndAlso idx < Me.利用提供票_予定と実績マージ済み_リスト.Count Then
            Dim ToolTipText As String

            ToolTipText = "実回数("

            If e.Y < 19 Then
                ToolTipText += CStr(Me.利用提供票_予定と実績マージ済み_リスト(idx).予定_提供票.公費含む回数(8))
            Else
                ToolTipText += CStr(Me.利用提供票_予定と実績マージ済み_リスト(idx).実績_提供票.公費含む回数(8))
            End If
            ToolTipText += ")"
            If Me.mToolTipText <> ToolTipText Then
                Me.ToolTip1.Show(ToolTipText, wPic回数, e.X + 5, e.Y + 10, 30000)
                Me.mToolTipText = ToolTipText
            End If
        Else
            Me.ToolTip1.Hide(wPic回数)
            Me.mToolTipText = ""
        End If
    End Sub

    Private Sub pic回数1_MouseUp(sender As Object, e As MouseEventArgs) Handles pic回数1.MouseUp
    End Sub

    ''' <summary>
    ''' Paints plan and actual counts in two gradient bands. In real-count mode it reads index 8,
    ''' uses サービス日(8, 0) for 中山間 user rows, and for option rows of types 76/77 shows 1 for municipal
    ''' additions and index 0 otherwise. Welfare counts above 0 always show as 1.
    ''' </summary>
    Private Sub pic回数1_Paint(sender As Object, e As PaintEventArgs) Handles pic回数1.Paint, pic回数2.Paint, pic回数3.Paint, pic回数4.Paint, pic回数5.Paint, pic回数6.Paint, pic回数7.Paint
        Dim g As Graphics = e.Graphics

        Dim wPic回数 As PictureBox = CType(sender, PictureBox)
        Dim MPNO As Integer = Me.scrl提供票.Value + fc.ToInt(Mid(wPic回数.Name, Len(wPic回数.Name)), False) - 1

        Dim dd3 As New g3D_Data()
        With dd3
            .Isグラデーション = True
            .開始_暗影色 = Me.mグラデーション_暗い色
            .終了_明影色 = Me.mグラデーション_明るい色
        End With
        fc.gグラフィック関係.draw3D矩形(g, 0, 0, Me.pic回数1.Width - 1, Me.m予定と実績_高さ, dd3)
        fc.gグラフィック関係.draw3D矩形(g, 0, Me.m予定と実績_高さ, Me.pic回数1.Width - 1, Me.m予定と実績_高さ + Me.m予定と実績_高さ + 1, dd3)
        fc.gグラフィック関係.draw直線(g, 0, Me.m予定と実績_高さ, Me.pic回数1.Width - 1, Me.m予定と実績_高さ, Me.m予定と実績_境界色, 1)

        If fc._Isデザインモード() Then
            Return
        End If

        If 0 <= MPNO AndAlso MPNO < Me.利用提供票_予定と実績マージ済み_リスト.Count Then
            Dim 公費込み回数Str予定 As String
            Dim 公費込み回数Str実績 As String
            Dim 公費込み回数Int予定 As Integer
            Dim 公費込み回数Int実績 As Integer
            Dim 色_回数 As Color
            Dim data As c請求_基本

            data = Me.利用提供票_予定と実績マージ済み_リスト(MPNO).予定_提供票
            With data
                公費込み回数Int予定 = .公費含む回数(0)
                If Me.Is実回数の表示 Then
                    公費込み回数Int予定 = .公費含む回数(8)
                    If data.Is福祉用具 Then
                    Else
                        If data.Is中山間地域_利用者加算行 Then
                            公費込み回数Int予定 = data.日付リスト.サービス日(8, 0)
                        End If
                    End If
                    If data.Isオプション行 AndAlso
                       (76 = data.intサービス種類 OrElse
                        77 = data.intサービス種類) Then

                        If data.Is市町村独自加算行 Then
                            公費込み回数Int予定 = 1
                        Else
                            公費込み回数Int予定 = .公費含む回数(0)
                        End If
                    End If
                Else
                    Dim is医療訪問看護_ターミナルケア As Boolean = False
                    If mAdo_Welnolio.Is医療訪問看護_サービスコード(data.サービス種類, data.サービスコード) Then
                        is医療訪問看護_ターミナルケア = True
                    End If

                    If is医療訪問看護_ターミナルケア Then
                    Else
                    End If
                End If

                If .Is福祉用具 AndAlso
                   公費込み回数Int予定 > 0 Then
                    公費込み回数Int予定 = 1
                End If
                公費込み回数Str予定 = String.Format("{0,3:##0}", 公費込み回数Int予定)
                色_回数 = Me.mサービス名称_文字色
                fc.gグラフィック関係.draw文字列(g, 6, 3, 公費込み回数Str予定, 色_回数)
            End With

            data = Me.利用提供票_予定と実績マージ済み_リスト(MPNO).実績_提供票
            With data
                公費込み回数Int実績 = .公費含む回数(0)
                If Me.Is実回数の表示 Then
                    公費込み回数Int実績 = .公費含む回数(8)
                    If data.Is福祉用具 Then
                    Else
                        If data.Is中山間地域_利用者加算行 Then
                            公費込み回数Int実績 = data.日付リスト.サービス日(8, 0)
                        End If
                    End If
                    If data.Isオプション行 AndAlso
                       (76 = data.intサービス種類 OrElse
                        77 = data.intサービス種類) Then

                        If data.Is市町村独自加算行 Then
                            公費込み回数Int実績 = 1
                        Else
                            公費込み回数Int実績 = .公費含む回数(0)
                        End If
                    End If
                Else
                    Dim is医療訪問看護_ターミナルケア As Boolean = False
                    If mAdo_Welnolio.Is医療訪問看護_サービスコード(data.サービス種類, data.サービスコード) Then
                        is医療訪問看護_ターミナルケア = True
                    End If

                    If is医療訪問看護_ターミナルケア Then
                    Else
                    End If
                End If

                If .Is福祉用具 AndAlso
                   公費込み回数Int実績 > 0 Then
                    公費込み回数Int実績 = 1
                End If
                公費込み回数Str実績 = String.Format("{0,3:##0}", 公費込み回数Int実績)
                色_回数 = Me.mサービス名称_文字色
                ' The colour compares the displayed actual count against the plan record's stored
                ' count at the same index (8 or 0), drawing red when higher and blue when lower.
                If Me.Is実回数の表示 Then
                    If 公費込み回数Int実績 > Me.利用提供票_予定と実績マージ済み_リスト(MPNO).予定_提供票.公費含む回数(8) Then
                        色_回数 = Color.FromArgb(192, 0, 0)
                    ElseIf 公費込み回数Int実績 < Me.利用提供票_予定と実績マージ済み_リスト(MPNO).予定_提供票.公費含む回数(8) Then
                        色_回数 = Color.FromArgb(0, 0, 192)
                    End If
                Else
                    If 公費込み回数Int実績 > Me.利用提供票_予定と実績マージ済み_リスト(MPNO).予定_提供票.公費含む回数(0) Then
                        色_回数 = Color.FromArgb(192, 0, 0)
                    ElseIf 公費込み回数Int実績 < Me.利用提供票_予定と実績マージ済み_リスト(MPNO).予定_提供票.公費含む回数(0) Then
                        色_回数 = Color.FromArgb(0, 0, 192)
                    End If
                End If
                fc.gグラフィック関係.draw文字列(g, 6, 3 + _MyTimeHeight, 公費込み回数Str実績, 色_回数)
            End With

        End If
    End Sub

    Private Sub pic日付1_MouseDown(sender As Object, e As MouseEventArgs) Handles pic日付1.MouseDown, pic日付2.MouseDown, pic日付3.MouseDown, pic日付4.MouseDown, pic日付5.MouseDown,
        pic日付6.MouseDown, pic日付7.MouseDown

    End Sub

    ''' <summary>
    ''' Leaving the strip clears the focused day and tells the host nothing is focused.
    ''' </summary>
    Private Sub pic日付1_MouseLeave(sender As Object, e As EventArgs) Handles pic日付1.MouseLeave, pic日付2.MouseLeave, pic日付3.MouseLeave,
                                                                              pic日付4.MouseLeave, pic日付5.MouseLeave, pic日付6.MouseLeave, pic日付7.MouseLeave
        RaiseEvent _MyFocus(sender, Nothing)
        Dim wPic回数 As PictureBox = CType(sender, PictureBox)
        Dim asNo As Integer = fc.ToInt(Mid(wPic回数.Name, Len(wPic回数.Name)), False) - 1

        Me.mPicNameNo_フォーカス = 0
        Me.mDay_フォーカスボタン = 0
        wPic回数.Refresh()
    End Sub
    ''' <summary>
    ''' Hit-tests the pointer against this row's recorded day buttons. On a hit it reports that
    ''' day's date in the shown month through _MyFocus, remembers the row and day, repaints and
    ''' moves focus to base提供票 so that its wheel handler receives wheel scrolling. On a miss it
    ''' clears the focus.
    ''' </summary>
    Private Sub pic日付1_MouseMove(sender As Object, e As MouseEventArgs) Handles pic日付1.MouseMove, pic日付2.MouseMove, pic日付3.MouseMove, pic日付4.MouseMove, pic日付5.MouseMove,
        pic日付6.MouseMove, pic日付7.MouseMove

        Dim wPic日付 As PictureBox = CType(sender, PictureBox)

        Dim PicBtn単位_No As Integer = fc.ToInt(Mid(wPic日付.Name, Len(wPic日付.Name)), False) - 1
        Dim PNO As Integer = scrl提供票.Value + PicBtn単位_No
        For index As Integer = 1 To 31
            If mボタン座標(PicBtn単位_No, index).Width > 0 Then
                ' Bounds are inclusive: a button recorded at X 87 with Width 16 matches x from 87
                ' to 103.
                If mボタン座標(PicBtn単位_No, index).X <= e.X And e.X <= mボタン座標(PicBtn単位_No, index).X + mボタン座標(PicBtn単位_No, index).Width AndAlso
                   mボタン座標(PicBtn単位_No, index).Y <= e.Y And e.Y <= mボタン座標(PicBtn単位_No, index).Y + mボタン座標(PicBtn単位_No, index).Height Then

                    Dim sche As New c表示用スケジュール_共通
                    sche.サービス開始日時 = DateSerial(fc.d日付関係.西暦Y_Int(Me._My当月), fc.d日付関係.西暦M_Int(Me._My当月), index)

                    RaiseEvent _MyFocus(wPic日付, sche)
                    Me.mPicNameNo_フォーカス = PicBtn単位_No
                    Me.mDay_フォーカスボタン = index
                    wPic日付.Refresh()
                    Me.base提供票.Focus()
                    Return
                End If
            End If
        Next
        RaiseEvent _MyFocus(wPic日付, Nothing)

        Me.mPicNameNo_フォーカス = 0
        Me.mDay_フォーカスボタン = 0
        wPic日付.Refresh()
        Me.base提供票.Focus()
    End Sub
    ''' <summary>
    ''' Turns a click on the focused day button into a day action. A left click means new and a
    ''' right click means balloon-new. If the active record already has a count on that day, new
    ''' becomes delete and balloon-new becomes balloon-existing. Period schedules and terminal-care
    ''' main rows are ignored.
    ''' </summary>
    Private Sub pic日付1_MouseUp(sender As Object, e As MouseEventArgs) Handles pic日付1.MouseUp, pic日付2.MouseUp, pic日付3.MouseUp, pic日付4.MouseUp, pic日付5.MouseUp,
        pic日付6.MouseUp, pic日付7.MouseUp

        Dim wPic日付 As PictureBox = CType(sender, PictureBox)
        Dim PicBtn単位_No As Integer = fc.ToInt(Mid(wPic日付.Name, Len(wPic日付.Name)), False) - 1
        Dim PNO As Integer = scrl提供票.Value + PicBtn単位_No
        If Me.mDay_フォーカスボタン < 1 Then Return

        If 0 <= PNO And PNO < Me.利用提供票_予定と実績マージ済み_リスト.Count Then
            Dim day_ボタン日付 As en.提供票_日付ボタン
            Dim cnt_前回 As Integer = Me.利用提供票_予定と実績マージ済み_リスト.Count

            day_ボタン日付 = en.提供票_日付ボタン.新規
            If e.Button = MouseButtons.Right Then day_ボタン日付 = en.提供票_日付ボタン.吹き出し表示_新規

            Dim data As c請求_基本
            data = Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票
            If Me._My提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.実績表示 Then
                data = Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票
            End If

            If data.Is期間あり_スケジュール Then
                Return
            End If
            If data.Is訪問看護_ターミナルケア本体行 Then
                Return
            End If
            Dim yytt As Date = data.サービス開始_日時
            Dim yytt2 As Date = data.サービス終了_日時

            ' When the active side has no 更新キー, the other side's record is used as given, without
            ' the delete or existing conversion.
            If Me._My提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.予定表示 Then
                If "" = data.更新キー Then
                    data = Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票

                    yytt = data.サービス開始_日時
                    yytt2 = data.サービス終了_日時

                Else
                    If day_ボタン日付 = en.提供票_日付ボタン.新規 AndAlso
                       data.日付リスト.サービス日(8, Me.mDay_フォーカスボタン) > 0 Then
                        day_ボタン日付 = en.提供票_日付ボタン.削除
                    End If
                    If day_ボタン日付 = en.提供票_日付ボタン.吹き出し表示_新規 AndAlso
                       data.日付リスト.サービス日(8, Me.mDay_フォーカスボタン) > 0 Then
                        day_ボタン日付 = en.提供票_日付ボタン.吹き出し表示_既存
                    End If
                End If
            Else
                If "" = data.更新キー Then
                    data = Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票

                    yytt = data.サービス開始_日時
                    yytt2 = data.サービス終了_日時
                Else
                    If day_ボタン日付 = en.提供票_日付ボタン.新規 AndAlso
                       data.日付リスト.サービス日(8, Me.mDay_フォーカスボタン) > 0 Then
                        day_ボタン日付 = en.提供票_日付ボタン.削除
                    End If
                    If day_ボタン日付 = en.提供票_日付ボタン.吹き出し表示_新規 AndAlso
                       data.日付リスト.サービス日(8, Me.mDay_フォーカスボタン) > 0 Then
                        day_ボタン日付 = en.提供票_日付ボタン.吹き出し表示_既存
                    End If
                End If
            End If

            If Me._My提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.予定表示 Then

                ' The record is moved onto the clicked day while keeping its times; an end earlier
                ' than the start is pushed to the next day, so 22:00–06:00 on the 10th ends at
                ' 06:00 on the 11th.
                data.サービス開始_日時 = FCLib.DateJp.[CDate](DateSerial(fc.d日付関係.西暦Y_Int(_My当月), fc.d日付関係.西暦M_Int(_My当月), Me.mDay_フォーカスボタン) & " " &
                                              fc.d日付関係.時間HM(data.サービス開始_日時, False))
                data.サービス終了_日時 = FCLib.DateJp.[CDate](DateSerial(fc.d日付関係.西暦Y_Int(_My当月), fc.d日付関係.西暦M_Int(_My当月), Me.mDay_フォーカスボタン) & " " &
                                              fc.d日付関係.時間HM(data.サービス終了_日時, False))
                If data.サービス終了_日時 < data.サービス開始_日時 Then
                    data.サービス終了_日時 = FCLib.DateJp.[CDate](fc.d日付関係.翌日または前日(data.サービス終了_日時, 1) & " " & fc.d日付関係.時間HM(data.サービス終了_日時, False))
                End If

                Dim isdブランクボタンである As Boolean = False
                ' If a Clicking handler cancels, the original start and end saved above are
                ' written back, so the record is left as it was.
                RaiseEvent _MyDayClicking(sender, data, day_ボタン日付, isdブランクボタンである)
                If Not isdブランクボタンである Then
                    RaiseEvent _MyDayClick(sender, data, day_ボタン日付)
                Else
                    data.サービス開始_日時 = yytt
                    data.サービス終了_日時 = yytt2
                End If

            Else
                data.サービス開始_日時 = FCLib.DateJp.[CDate](DateSerial(fc.d日付関係.西暦Y_Int(_My当月), fc.d日付関係.西暦M_Int(_My当月), Me.mDay_フォーカスボタン) & " " &
                                              fc.d日付関係.時間HM(data.サービス開始_日時, False))
                data.サービス終了_日時 = FCLib.DateJp.[CDate](DateSerial(fc.d日付関係.西暦Y_Int(_My当月), fc.d日付関係.西暦M_Int(_My当月), Me.mDay_フォーカスボタン) & " " &
                                              fc.d日付関係.時間HM(data.サービス終了_日時, False))

                ' In actual mode, nothing is raised when the rebuilt start date does not fall in
                ' the displayed month.
                If fc.d日付関係.西暦Y_Int(_My当月) <> fc.d日付関係.西暦Y_Int(data.サービス開始_日時) OrElse
                   fc.d日付関係.西暦M_Int(_My当月) <> fc.d日付関係.西暦M_Int(data.サービス開始_日時) Then
                    Return
                End If

                If data.サービス終了_日時 < data.サービス開始_日時 Then
                    data.サービス終了_日時 = FCLib.DateJp.[CDate](fc.d日付関係.翌日または前日(data.サービス終了_日時, 1) & " " & fc.d日付関係.時間HM(data.サービス終了_日時, False))
                End If

                Dim isdブランクボタンである As Boolean = False
                RaiseEvent _MyDayClicking(sender, data, day_ボタン日付, isdブランクボタンである)
                If Not isdブランクボタンである Then
                    RaiseEvent _MyDayClick(sender, data, day_ボタン日付)
                Else
                    data.サービス開始_日時 = yytt
                    data.サービス終了_日時 = yytt2
                End If


            End If

            ' Repaints every visible row; if the host added or removed rows, a full Refresh also
            ' resets the scroll position when everything now fits.
            Me.scrl提供票_ValueChanged(Nothing, Nothing)
            If cnt_前回 <> Me.利用提供票_予定と実績マージ済み_リスト.Count Then
                Me.Refresh()
            End If
        End If
    End Sub

    Private Sub pic日付1_MouseWheel(sender As Object, e As MouseEventArgs) Handles pic日付1.MouseWheel, pic日付2.MouseWheel, pic日付3.MouseWheel, pic日付4.MouseWheel, pic日付5.MouseWheel,
             pic日付6.MouseWheel, pic日付7.MouseWheel

    End Sub

    ''' <summary>
    ''' Paints one day strip. It first clears this row's button rectangles, then decides whether the
    ''' row gets buttons, draws the background and frames, then the counts, and on the last row the
    ''' large month label. Rows with no buttons get -1 instead of their row number.
    ''' </summary>
    Private Sub pic日付1_Paint(sender As Object, e As PaintEventArgs) Handles pic日付1.Paint, pic日付2.Paint, pic日付3.Paint, pic日付4.Paint, pic日付5.Paint,
             pic日付6.Paint, pic日付7.Paint
        Dim g As Graphics = e.Graphics

        Dim wPic日付 As PictureBox = CType(sender, PictureBox)
        Dim PicBtn単位_No As Integer = fc.ToInt(Mid(wPic日付.Name, Len(wPic日付.Name)), False) - 1
        Dim PNO As Integer = Me.scrl提供票.Value + PicBtn単位_No

        Dim dd3 As New g3D_Data()
        With dd3
            .表面色 = Me.m表面色
            .明影色 = Me.m明影色
            .暗影色 = Me.m暗影色
        End With
        For index As Integer = 1 To 31
            Me.mボタン座標(PicBtn単位_No, index).X = -1
            Me.mボタン座標(PicBtn単位_No, index).Y = -1
            Me.mボタン座標(PicBtn単位_No, index).Width = -1
            Me.mボタン座標(PicBtn単位_No, index).Height = -1
        Next

        Dim is黒帯表示 As Boolean = False
        Dim is枠表示 As Boolean = False
        Dim is期間あり表示 As Boolean = False
        Dim is期間あり_リハビリマネジメント加算表示 As Boolean = False
        ' Starts as this box's row number and becomes -1 for rows with no clickable days. It is
        ' passed as the row index to the background painter and, as "below zero", means grey
        ' numbers in the button painter.
        Dim 月と週選択時にグレー表示 As Integer = PicBtn単位_No

        If 0 <= PNO AndAlso PNO < Me.利用提供票_予定と実績マージ済み_リスト.Count Then
            Dim data As c請求_基本

            If Me._My提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.予定表示 Then

                If Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Isオプション行 OrElse
                   Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is特地加算行や中山間地域行 OrElse
                   Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is介護職員処遇改善加算行 OrElse
                   Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is介護職員等特定処遇改善加算行 OrElse
                   (Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票 IsNot Nothing AndAlso
                    Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Isオプション行) OrElse
                   (Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票 IsNot Nothing AndAlso
                    Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is特地加算行や中山間地域行) OrElse
                   (Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票 IsNot Nothing AndAlso
                    Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is介護職員処遇改善加算行) OrElse
                   (Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票 IsNot Nothing AndAlso
                    Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is介護職員等特定処遇改善加算行) Then

                    月と週選択時にグレー表示 = -1
                End If
                is黒帯表示 = Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is訪問看護_ターミナルケア本体行 OrElse
                             (Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票 IsNot Nothing AndAlso
                              Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is訪問看護_ターミナルケア本体行)

                is枠表示 = Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is福祉用具

                Dim is初期加算行 As Boolean = Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is地域密着型_7X_初期加算行
                If Not is初期加算行 Then
                    If Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票 IsNot Nothing Then
                        is初期加算行 = Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is地域密着型_7X_初期加算行
                    End If
                End If
                Dim is減算独立行 As Boolean = Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is地域密着型_7X_減算独立行
                If Not is減算独立行 Then
                    If Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票 IsNot Nothing Then
                        is減算独立行 = Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is地域密着型_7X_減算独立行
                    End If
                End If

                data = Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票
                ' A top-level record of type 76 or 77 (no parent) that is billed once a month gets
                ' no day buttons.
                If 76 = data.intサービス種類 OrElse
                   77 = data.intサービス種類 Then
                    If data.親データ Is Nothing AndAlso
                       data.算定単位 = en.スケジュール_算定単位.一月につき Then
                        月と週選択時にグレー表示 = -1
                    End If
                End If

                ' Period schedules, initial-addition rows, reduction rows, standalone
                ' rehabilitation-management rows, welfare and terminal-care rows all lose their
                ' buttons.
                is期間あり表示 = Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is期間あり_スケジュール OrElse
                                 is初期加算行 OrElse
                                 is減算独立行
                is期間あり_リハビリマネジメント加算表示 = Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Isリハビリマネジメント加算_単独

                If is枠表示 Or is期間あり表示 Or is期間あり_リハビリマネジメント加算表示 Then
                    月と週選択時にグレー表示 = -1
                End If
                If is黒帯表示 Then
                    月と週選択時にグレー表示 = -1
                End If
            Else

                If Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Isオプション行 OrElse
                   Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is特地加算行や中山間地域行 OrElse
                   Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is介護職員処遇改善加算行 OrElse
                   Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is介護職員等特定処遇改善加算行 OrElse
                   (Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票 IsNot Nothing AndAlso
                    Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Isオプション行) OrElse
                   (Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票 IsNot Nothing AndAlso
                    Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is特地加算行や中山間地域行) OrElse
                   (Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票 IsNot Nothing AndAlso
                    Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is介護職員処遇改善加算行) OrElse
                   (Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票 IsNot Nothing AndAlso
                    Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is介護職員等特定処遇改善加算行) Then

                    月と週選択時にグレー表示 = -1
                End If
                is黒帯表示 = Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is訪問看護_ターミナルケア本体行 OrElse
                             (Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票 IsNot Nothing AndAlso
                              Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is訪問看護_ターミナルケア本体行)

                is枠表示 = Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is福祉用具

                Dim is初期加算行 As Boolean = Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is地域密着型_7X_初期加算行
                If Not is初期加算行 Then
                    If Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票 IsNot Nothing Then
                        is初期加算行 = Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is地域密着型_7X_初期加算行
                    End If
                End If
                Dim is減算独立行 As Boolean = Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is地域密着型_7X_減算独立行
                If Not is減算独立行 Then
                    If Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票 IsNot Nothing Then
                        is減算独立行 = Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票.Is地域密着型_7X_減算独立行
                    End If
                End If

                data = Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票
                If 76 = data.intサービス種類 OrElse
                   77 = data.intサービス種類 Then
                    If data.親データ Is Nothing AndAlso
                       data.算定単位 = en.スケジュール_算定単位.一月につき Then
                        月と週選択時にグレー表示 = -1
                    End If
                End If

                is期間あり表示 = Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Is期間あり_スケジュール OrElse
                                 is初期加算行 OrElse
                                 is減算独立行
                is期間あり_リハビリマネジメント加算表示 = Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票.Isリハビリマネジメント加算_単独

                If is枠表示 Or is期間あり表示 Or is期間あり_リハビリマネジメント加算表示 Then
                    月と週選択時にグレー表示 = -1
                End If
                If is黒帯表示 Then
                    月と週選択時にグレー表示 = -1
                End If
            End If
        Else
            月と週選択時にグレー表示 = -1
        End If

        ' The background must come first: it records the button rectangles that the button painter
        ' may then reset for days outside a 日割 range.
        disp日付_背景(g, 0, 0, Me.pic日付1.Width, Me.pic日付1.Height, 月と週選択時にグレー表示)
        If 0 <= PicBtn単位_No Then

            If 0 <= PNO And PNO < Me.利用提供票_予定と実績マージ済み_リスト.Count Then

                If Me._My提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.予定表示 Then
                    ' The active side's record drives the buttons and main numbers, and the other
                    ' side's record supplies the grey numbers in the other band.
                    disp日付_ボタン表示(g, PicBtn単位_No, Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票,
                                     Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票, 月と週選択時にグレー表示 < 0)
                Else
                    disp日付_ボタン表示(g, PicBtn単位_No, Me.利用提供票_予定と実績マージ済み_リスト(PNO).実績_提供票,
                                     Me.利用提供票_予定と実績マージ済み_リスト(PNO).予定_提供票, 月と週選択時にグレー表示 < 0)
                End If
            End If
        End If
        ' Only the last visible row draws the month label: "月" in 30 point at the right edge and
        ' the month number in 40 point bold to its left, for example "3" for March, both
        ' translucent.
        If CType(sender, PictureBox).Equals(Me.pic日付7) Then
            Dim 選択月のフォント As System.Drawing.Font
            Dim mm As String

            選択月のフォント = New System.Drawing.Font("ＭＳ ゴシック", 30, System.Drawing.FontStyle.Regular)
            mm = "月"

            Dim sizeS月 As SizeF = fc.gグラフィック関係.calc文字列_高さと幅(g, mm, 選択月のフォント)
            Dim color3 As Color = Color.FromArgb(64, 0, 0, 0)
            If Me._Myエラー月表示 Then
                color3 = Color.FromArgb(128, 255, 0, 0)
            End If
            fc.gグラフィック関係.draw文字列(g, CInt(Me.pic日付1.Width - sizeS月.Width - 4.0F), -1, mm, color3, 選択月のフォント)
            選択月のフォント.Dispose()

            選択月のフォント = New System.Drawing.Font("Times New Roman", 40, System.Drawing.FontStyle.Bold)
            mm = CStr(fc.ToInt(Format(Me._My当月, "M"), False))

            Dim sizeS月数 As SizeF = fc.gグラフィック関係.calc文字列_高さと幅(g, mm, 選択月のフォント)
            fc.gグラフィック関係.draw文字列(g, CInt(Me.pic日付1.Width - sizeS月.Width - sizeS月数.Width - 4.0F - 4.0F), -14, mm, color3, 選択月のフォント)
            選択月のフォント.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Draws the two gradient bands and, for each day of the month, weekend or Tuesday/Thursday
    ''' shading, optional medical-range fills and the button frame on the active band. It then draws
    ''' the marker lines. Button rectangles are recorded only when btnNo is 0 or more.
    ''' </summary>
    Private Sub disp日付_背景(g As Graphics, left As Integer, top As Integer, width As Integer, height As Integer, btnNo As Integer)
        fc.gグラフィック関係.draw直線(g, left, top, left, top + height - 1, Color.White, 1)
        left = left + 1

        'グラデーション
        'm予定と実績_高さ
        fc.gグラフィック関係.draw四角形_グラデーション(g, left, top, left + width - 1, top + Me.m予定と実績_高さ, Me.mグラデーション_暗い色, Me.mグラデーション_明るい色)
        fc.gグラフィック関係.draw四角形_グラデーション(g, left, top + Me.m予定と実績_高さ, left + width - 1, top + Me.m予定と実績_高さ + Me.m予定と実績_高さ + 1, Me.mグラデーション_暗い色, Me.mグラデーション_明るい色)
        fc.gグラフィック関係.draw直線(g, left, Me.m予定と実績_高さ, left + width - 1, Me.m予定と実績_高さ, Me.m予定と実績_境界色, 1)

        ' top is -1 from here on, so the plan band starts at y -1 and the actual band at y 17.
        top = -1

        Dim 罫線色 As Color = Me.m予定と実績_境界色
        Dim j As Integer
        Dim k As Integer
        Dim 日付 As String
        Dim backBrush As Color
        Dim backBrush月間 As Color
        Dim penDaySeparate As Color = Color.FromArgb(241, 243, 246)
        Dim penDaySeparate期間あり月間 As Color = Color.FromArgb(231, 234, 238)
        Dim backBrushTwoMonth As Color = Color.FromArgb(236, 238, 240)
        Dim penDaySeparateTwoMonth As Color = Color.FromArgb(226, 230, 233)

        Dim L As Integer
        Dim i As Integer
        j = 0
        k = 0
        ' The loop stops at the month's last day, so in a 30-day month the day-31 rectangle keeps
        ' its -1 width and can never be hit.
        For i = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.月末(Me._My当月))

            日付 = fc.d日付関係.曜日_String(DateSerial(fc.d日付関係.西暦Y_Int(_My当月), fc.d日付関係.西暦M_Int(_My当月), i))
            backBrush = Nothing
            backBrush月間 = Nothing
            Dim is特別色設定 As Boolean = False
            ' Saturday and Sunday get the darker shade, Tuesday and Thursday a lighter one, and
            ' the other days keep the base gradient.
            If ("日" = Mid(日付, 1, 1) Or "土" = Mid(日付, 1, 1)) Then
                backBrush = backBrushTwoMonth '土色'
                backBrush月間 = penDaySeparateTwoMonth
                is特別色設定 = True
            ElseIf ("火" = Mid(日付, 1, 1) Or "木" = Mid(日付, 1, 1)) Then
                backBrush = penDaySeparate
                backBrush月間 = penDaySeparate期間あり月間
                is特別色設定 = True
            Else

            End If

            ' Day 1 starts at x 0 and day 31 at x 630, which ends exactly at the 651-pixel box
            ' width.
            L = (i - 1) * Me._MyDayWidth
            For j = 0 To 1
                Dim 行Top As Integer = top + j * Me._MyTimeHeight

                If is特別色設定 Then
                    fc.gグラフィック関係.draw四角形_グラデーション(g, L, 行Top, L + Me._MyDayWidth - 0, 行Top + Me._MyTimeHeight + 1, backBrush月間, backBrush)
                End If
                If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                    Dim vxLeft As Integer = (i - 1) * Me._MyDayWidth
                    Dim vx_Top As Integer = 行Top + 3
                    If Me._My医療訪問看護_背景色変更_開始日付1 <= i AndAlso i <= Me._My医療訪問看護_背景色変更_終了日付1 Then
                        fc.gグラフィック関係.draw四角形_塗りつぶし(g, vxLeft, vx_Top, vxLeft + Me._MyDayWidth - 0, vx_Top + Me._MyTimeHeight - 1 - 1, mAdo_Welnolio.Get医療訪問看護_ビュー背景色(), mAdo_Welnolio.Get医療訪問看護_ビュー背景色(), 1)
                    End If
                    If Me._My医療訪問看護_背景色変更_開始日付2 <= i AndAlso i <= Me._My医療訪問看護_背景色変更_終了日付2 Then
                        fc.gグラフィック関係.draw四角形_塗りつぶし(g, vxLeft, vx_Top, vxLeft + Me._MyDayWidth - 0, vx_Top + Me._MyTimeHeight - 1 - 1, mAdo_Welnolio.Get医療訪問看護_ビュー背景色(), mAdo_Welnolio.Get医療訪問看護_ビュー背景色(), 1)
                    End If
                End If

                ' Button frames are 16 × 14 pixels inset by 3, so day 5's plan button covers x
                ' 87–102 and y 2–15.
                Dim ボタンタテ単位Left As Integer = L + 3
                Dim ボタンタテ単位Top As Integer = 行Top + 3
                Dim ボタンタテ単位Right As Integer = ボタンタテ単位Left + 15
                Dim ボタンタテ単位Bottom As Integer = ボタンタテ単位Top + 13

                If (j = 0 And Me._My提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.予定表示) Or
                   (j = 1 And Me._My提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.実績表示) Then

                    Dim g3D1 As New g3D_Data()
                    With g3D1
                        .表面色 = Color.White
                        .暗影色 = Color.White
                        .明影色 = Color.Gray

                    End With
                    If btnNo >= 0 Then
                        fc.gグラフィック関係.draw3D矩形(g, ボタンタテ単位Left, ボタンタテ単位Top, ボタンタテ単位Right, ボタンタテ単位Bottom, g3D1)

                        mボタン座標(btnNo, i).X = ボタンタテ単位Left
                        mボタン座標(btnNo, i).Y = ボタンタテ単位Top
                        mボタン座標(btnNo, i).Width = ボタンタテ単位Right - ボタンタテ単位Left + 1
                        mボタン座標(btnNo, i).Height = ボタンタテ単位Bottom - ボタンタテ単位Top + 1
                    End If
                End If
            Next j
        Next i

        ' Overflow lines sit at 1 + day × 21, the right edge of that day. A value of 10 draws at x
        ' 211, between days 10 and 11. The other markers use (day − 1) × 21, the left edge of
        ' their day.
        For Each kv As KeyValuePair(Of String, Integer) In _My単位数超過の翌日List
            If 0 < kv.Value Then
                Dim xx位置 As Integer = 1 + (kv.Value - 0) * Me._MyDayWidth
                Dim yy位置 As Integer = top - 20
                fc.gグラフィック関係.draw直線(g, xx位置, yy位置, xx位置, yy位置 + Me.Height, _My単位数超過日_色, 1)
            End If
        Next

        If 0 < _My居宅支援事業所_切替り日付1 Then
            ' A switch day of 10 draws at x 1 + 9 × 21 = 190, the left edge of day 10; lines start
            ' at y -21 and run the full control height, so each box shows its slice of one
            ' continuous line.
            Dim xx位置 As Integer = 1 + (_My居宅支援事業所_切替り日付1 - 1) * Me._MyDayWidth
            Dim yy位置 As Integer = top - 20
            fc.gグラフィック関係.draw直線(g, xx位置, yy位置, xx位置, yy位置 + Me.Height, _My居宅支援事業所_切替り色, 1)
        End If
        If 0 < _My居宅支援事業所_切替り日付2 Then
            Dim xx位置 As Integer = 1 + (_My居宅支援事業所_切替り日付2 - 1) * Me._MyDayWidth
            Dim yy位置 As Integer = top - 20
            fc.gグラフィック関係.draw直線(g, xx位置, yy位置, xx位置, yy位置 + Me.Height, _My居宅支援事業所_切替り色, 1)
        End If
        If 0 < _My要介護度変更日 Then
            Dim xx位置 As Integer = 1 + (_My要介護度変更日 - 1) * Me._MyDayWidth
            Dim yy位置 As Integer = top - 20
            fc.gグラフィック関係.draw直線(g, xx位置, yy位置, xx位置, yy位置 + Me.Height, _My要介護度変更日_色, 1)
        End If
        If 0 < _My日割開始日リスト.Count Then
            For Each n As Integer In _My日割開始日リスト
                Dim xx位置 As Integer = 1 + (n - 1) * Me._MyDayWidth
                Dim yy位置 As Integer = top - 20
                fc.gグラフィック関係.draw直線(g, xx位置, yy位置, xx位置, yy位置 + Me.Height, _My日割開始日_色, 1)
            Next
        End If

        For j = 0 To 0
            ' Draws a single rule at y -1 + 18 + 1 = 18, between the plan and actual bands.
            Dim 行Top As Integer = top + (j * Me._MyTimeHeight) + Me._MyTimeHeight + 1
            fc.gグラフィック関係.draw直線(g, left, 行Top,
                       width, 行Top, 罫線色, 1)
        Next
    End Sub

    ''' <summary>
    ''' Draws the coloured day buttons and the counts. The active record's count goes in its band,
    ''' black or grey for period rows; the other record's count goes in grey in the other band. A
    ''' day whose two counts differ is filled with the current tab's colour, or with the other tab's
    ''' colour when the active count is 0.
    ''' </summary>
    Private Sub disp日付_ボタン表示(g As Graphics, btnNo As Integer, ByRef btnDataList As c請求_基本, ByRef panelDataList As c請求_基本, is期間なのでグレー色 As Boolean)
        If btnNo < 0 Then Exit Sub

        ' Monthly rows and addition rows get no buttons or numbers, except 中山間 user-addition rows;
        ' welfare-equipment rows are always skipped here.
        If btnDataList.算定単位 = en.スケジュール_算定単位.一月につき OrElse
           btnDataList.Is特地加算行や中山間地域行 OrElse
           btnDataList.Is介護職員処遇改善加算行 OrElse
           btnDataList.Is介護職員等特定処遇改善加算行 Then
            If btnDataList.Is福祉用具 Then
                Exit Sub
            End If
            If Not btnDataList.Is中山間地域_利用者加算行 Then
                Exit Sub
            End If
        End If
        Dim btnTanni_Top As Integer = 0
        Dim nissu As Integer
        For i As Integer = 1 To 31
            Dim Left As Integer = ((i - 1) * Me._MyDayWidth)

            nissu = btnDataList.日付リスト.サービス日(8, i)
            Dim prsv_nissu As Integer = panelDataList.日付リスト.サービス日(8, i)

            Dim IsBtn行は日割 As Boolean = btnDataList.Is日割タイプ
            Dim btn行日割_開始日付 As Integer = btnDataList.日割_サービス開始日付
            Dim btn行日割_終了日付 As Integer = btnDataList.日割_サービス終了日付
            ' When the active record has no code and no count on this day, the 日割 range is taken
            ' from the other record.
            If nissu = 0 AndAlso btnDataList.サービスコード = "" Then
                IsBtn行は日割 = panelDataList.Is日割タイプ
                btn行日割_開始日付 = panelDataList.日割_サービス開始日付
                btn行日割_終了日付 = panelDataList.日割_サービス終了日付
            End If
            ' For type 76 rows billed by 日割, days outside the range are overpainted with shading
            ' and their rectangles are reset, so those days can be neither seen nor clicked as
            ' buttons.
            If 76 = btnDataList.intサービス種類 AndAlso
               Not btnDataList.Is地域密着型_7X_初期加算行 AndAlso
               Not btnDataList.Is地域密着型_7X_減算独立行 Then
                If IsBtn行は日割 Then
                    If btn行日割_開始日付 <= i AndAlso i <= btn行日割_終了日付 Then
                    Else
                        Dim btnTheight As Integer = 0
                        If Me._My提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.実績表示 Then
                            btnTheight += Me._MyTimeHeight + 1
                        End If
                        Dim ボタンタテ単位Left As Integer = ((i - 1) * Me._MyDayWidth) + 3
                        Dim ボタンタテ単位Right As Integer = ボタンタテ単位Left + 15
                        Dim ボタンタテ単位Top As Integer = btnTheight + 13 + 3

                        Dim S曜日 As String = fc.d日付関係.曜日_String(DateSerial(fc.d日付関係.西暦Y_Int(_My当月), fc.d日付関係.西暦M_Int(_My当月), i))
                        Dim backBrush As Color = Me.mグラデーション_暗い色
                        Dim backBrush月間 As Color = Me.mグラデーション_明るい色
                        Dim penDaySeparate As Color = Color.FromArgb(241, 243, 246)
                        Dim penDaySeparate期間あり月間 As Color = Color.FromArgb(231, 234, 238)
                        Dim backBrushTwoMonth As Color = Color.FromArgb(236, 238, 240)
                        Dim penDaySeparateTwoMonth As Color = Color.FromArgb(226, 230, 233)

                        If i > fc.d日付関係.日付D_Int(fc.d日付関係.月末(Me._My当月)) Then
                        Else
                            If ("日" = Mid(S曜日, 1, 1) Or "土" = Mid(S曜日, 1, 1)) Then
                                backBrush月間 = backBrushTwoMonth '土色'
                                backBrush = penDaySeparateTwoMonth
                            ElseIf ("火" = Mid(S曜日, 1, 1) Or "木" = Mid(S曜日, 1, 1)) Then
                                backBrush月間 = penDaySeparate
                                backBrush = penDaySeparate期間あり月間
                            Else
                            End If
                            fc.gグラフィック関係.draw四角形_グラデーション(g, ボタンタテ単位Left, btnTheight, ボタンタテ単位Right, ボタンタテ単位Top, backBrush, backBrush月間)
                        End If

                        Me.mボタン座標(btnNo, i).X = -1
                        Me.mボタン座標(btnNo, i).Y = -1
                        Me.mボタン座標(btnNo, i).Width = -1
                        Me.mボタン座標(btnNo, i).Height = -1
                        Continue For
                    End If
                End If
            End If

            ' Main numbers go in the active band, at y 1 for plan mode or y 19 for actual mode,
            ' and the grey numbers go in the opposite band.
            btnTanni_Top = 1
            If Me._My提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.実績表示 Then
                btnTanni_Top = (_MyTimeHeight + 1)
            End If

            Dim ボタンタテ単位Left2 As Integer = (Left + 4)
            Dim ボタンタテ単位Top2 As Integer = btnTanni_Top + 2
            Dim ボタンタテ単位Right2 As Integer = ボタンタテ単位Left2 + 14
            Dim ボタンタテ単位Bottom2 As Integer = ボタンタテ単位Top2 + 12

            ' The hovered button is filled light grey instead of the mismatch colour, so it stays
            ' visible while the pointer is over it.
            If Me.mPicNameNo_フォーカス = btnNo AndAlso
               Me.mDay_フォーカスボタン = i Then
                fc.gグラフィック関係.draw四角形_塗りつぶし(g, ボタンタテ単位Left2, ボタンタテ単位Top2, ボタンタテ単位Right2, ボタンタテ単位Bottom2,
                                      Color.FromArgb(240, 240, 240), Color.FromArgb(240, 240, 240), 1)

            Else

                If nissu <> prsv_nissu Then

                    Dim BtnColor As Color = Run.Get背景色と枠色(Run.MajorNo)
                    If (Run.MajorNo = en.タブボタン_番号.予定管理 AndAlso
                        0 = nissu) Then
                        BtnColor = Run.Get背景色と枠色(en.タブボタン_番号.実績管理)

                    ElseIf (Run.MajorNo = en.タブボタン_番号.実績管理 AndAlso
                        0 = nissu) Then
                        BtnColor = Run.Get背景色と枠色(en.タブボタン_番号.予定管理)
                    End If
                    fc.gグラフィック関係.draw四角形_塗りつぶし(g, ボタンタテ単位Left2, ボタンタテ単位Top2, ボタンタテ単位Right2, ボタンタテ単位Bottom2, BtnColor, BtnColor, 1)


                End If
            End If

            If nissu > 0 Then
                Dim number_Color黒 As Color = Color.Black

                If is期間なのでグレー色 Then
                    number_Color黒 = Color.FromArgb(168, 168, 168)
                End If
                ' Single-digit counts start 6 pixels into the column and two-digit counts 3
                ' pixels, so both look centred.
                If nissu <= 9 Then
                    fc.gグラフィック関係.draw文字列(g, ((Left + 6) - 0), btnTanni_Top + 3, CStr(nissu), number_Color黒)
                Else
                    fc.gグラフィック関係.draw文字列(g, ((Left + 3) - 0), btnTanni_Top + 3, CStr(nissu), number_Color黒)

                End If
            End If

            btnTanni_Top = 1
            If Me._My提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.予定表示 Then
                btnTanni_Top = (_MyTimeHeight + 1)
            End If

            If prsv_nissu > 0 Then
                Dim number_Color黒 As Color = Color.Black
                number_Color黒 = Color.FromArgb(128, 128, 128)

                If prsv_nissu <= 9 Then
                    fc.gグラフィック関係.draw文字列(g, ((Left + 6) - 0), btnTanni_Top + 3, CStr(prsv_nissu), number_Color黒)
                Else
                    fc.gグラフィック関係.draw文字列(g, ((Left + 3) - 0), btnTanni_Top + 3, CStr(prsv_nissu), number_Color黒)

                End If
            End If
        Next

    End Sub


    ''' <summary>
    ''' Also called directly after day clicks; it repaints all four boxes of every visible row,
    ''' because every row's list index shifts when the scroll value changes.
    ''' </summary>
    Private Sub scrl提供票_ValueChanged(sender As Object, e As EventArgs) Handles scrl提供票.ValueChanged
        With Me
            For index As Integer = 0 To ctls見出し.Length - 1
                Me.ctls見出し(index).Refresh()
                Me.ctls単位数(index).Refresh()
                Me.ctls日付(index).Refresh()
                Me.ctls回数(index).Refresh()
            Next
        End With
    End Sub


    ''' <summary>
    ''' Handles the delete menu item for the selected row's active-side record. The delete is
    ''' offered only when index 8 of its count is above 0, and it is raised only after a Yes.
    ''' Otherwise the user is told that the 月間スケジュール or スケジュール実績 to delete does not exist.
    ''' </summary>
    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        Dim エラーカウント As Integer
        Dim 旧名サービス提供データ As String
        Dim sd As c請求_基本

        For Each CMItem As System.Windows.Forms.ToolStripItem In Me.ContextMenuStrip1.Items
            If CMItem.Selected Then

                If InStr(CMItem.Text, "削除") > 0 Then

                    エラーカウント = 0
                    旧名サービス提供データ = "月間スケジュール"

                    sd = Me.利用提供票_予定と実績マージ済み_リスト(Me.mSelected行).予定_提供票
                    If Me._My提供票_ボタン表示 = FCLib.en.提供票_ボタン表示.実績表示 Then
                        sd = Me.利用提供票_予定と実績マージ済み_リスト(Me.mSelected行).実績_提供票
                        旧名サービス提供データ = "スケジュール実績"
                    End If

                    If sd.公費含む回数(8) > 0 Then
                        ContextMenuStrip1.Close()

                        If MsgBox("スケジュールを削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                        RaiseEvent _MyDelTeikyohyo(sender, sd)

                    Else
                        ContextMenuStrip1.Close()
                        MsgBox("削除する「" & 旧名サービス提供データ & "」が存在しません")
                    End If
                End If

            End If
        Next

    End Sub


    ''' <summary>
    ''' Scrolls one row per 120 wheel units, with a positive delta moving up. CInt rounds half to
    ''' even, so a delta of 60 moves nothing and 180 moves 2 rows. Events outside the control send
    ''' focus to the parent instead.
    ''' </summary>
    Private Sub base提供票_MouseWheel(sender As Object, e As MouseEventArgs) Handles base提供票.MouseWheel
        If (e.X < 0) OrElse (e.X > Me.Width) Then
            Me.Parent.Focus()
        Else
            If (e.Y < 0) OrElse (e.Y > Me.Height) Then
                Me.Parent.Focus()
            Else
                Dim ii As Integer = (CInt((e.Delta * 1) / 120) * -1) + Me.scrl提供票.Value

                If ii < Me.scrl提供票.Minimum Then ii = Me.scrl提供票.Minimum
                ' Clamps so the last page stays full: with Maximum 9 and LargeChange 7 the top
                ' index cannot go past 3.
                If ii + Me.scrl提供票.LargeChange > Me.scrl提供票.Maximum + 1 Then
                    ii = Me.scrl提供票.Maximum - Me.scrl提供票.LargeChange + 1
                End If
                Me.scrl提供票.Value = ii
            End If
        End If
    End Sub
    ''' <summary>
    ''' Setting the scroll value to 0 fires ValueChanged, which repaints every row before the base
    ''' refresh.
    ''' </summary>
    Public Overrides Sub Refresh()
        If Me.利用提供票_予定と実績マージ済み_リスト.Count <= Me.m行数 Then
            '２行目から７行目に同行がある時の対策
            Me.scrl提供票.Value = 0
        End If

        MyBase.Refresh()
    End Sub

#Region "プロパティ"
    Private mIs直前にDoubleClickEventあり As Boolean = False
#End Region

#Region "右クリック"
    ''' <summary>
    ''' List index of the selected row, or -1 for none; MouseDown sets it, the heading Paint reads
    ''' it for the blue frame and the context menu reads it for the delete.
    ''' </summary>
    Private mSelected行 As Integer = -1
    ''' <summary>
    ''' Set by a left MouseDown on a heading and cleared by MouseUp or MouseLeave; the double-click
    ''' handler raises _MyClick only while it is set.
    ''' </summary>
    Private mMouseDownFlag As Boolean = False

#End Region

#Region "デザイン"
    ''' <summary>
    ''' The hovered heading box; only the heading Paint reads it, to apply the focus colour.
    ''' </summary>
    Private mFocus見出し As PictureBox
    Private mFocus単位数 As PictureBox
    Private mFocus日付 As PictureBox
    Private mFocus回数 As PictureBox
#End Region

End Class
