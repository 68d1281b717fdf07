' A month-view date picker control: a panel with a painted frame, a header showing the displayed
' month, weekday labels, and a 7×6 grid of 42 MyButton date cells, plus previous/next month and
' year buttons and an optional close button. New builds the grid from MyButton1 and wires every
' cell to the same handlers. makeDayInf then gives each cell its date, colors and enabled and
' selected state from _Myデフォルト年月, _Myデフォルト日付, mDayList and the disabled-day list. Cells are
' identified only by the number after mPicDateName in their Name, which the layout, date, click
' and paint code all parse. Panel paints run paintBase before repositioning, because the layout
' reads the cell width that paintBase stores.
Imports FCLib
Imports mCalendar = FCLib.fc.d日付関係
Imports mGraphic = FCLib.fc.gグラフィック関係

Public Class MyCalendar
    
    ''' <summary>
    ''' Raised for each date cell while it paints. IsNoDisp and g3dList are passed ByRef straight
    ''' through from the cell's own event, so a handler's changes reach the MyButton that raised it.
    ''' </summary>
    Public Event _MyPainting(ByVal sender As MyButton _
                                , ByVal g As System.Drawing.Graphics _
                                , ByVal status As FCLib.en.ボタン_表示状態 _
                                , ByRef IsNoDisp As Boolean _
                                , ByRef g3dList As Microsoft.VisualBasic.Collection)
    ''' <summary>
    ''' Forwarded from a date cell's _MyPaint直前のリスト; g3dList is ByRef, so a handler can replace or
    ''' edit the list the cell will use.
    ''' </summary>
    Public Event _MyPaint直前のリスト(ByVal sender As MyButton, ByVal Status As FCLib.en.ボタン_表示状態, ByRef g3dList As Microsoft.VisualBasic.Collection)
    ''' <summary>
    ''' dayValue is the cell's date, counted from _My表示開始年月日 by the cell's number.
    ''' </summary>
    Public Event _MyPainted(ByVal sender As MyButton, ByVal g As System.Drawing.Graphics, ByVal status As FCLib.en.ボタン_表示状態, ByVal dayValue As Date)
    ''' <summary>
    ''' dayList is the array returned by _My選択日リスト, which is this control's own mDayList rather than
    ''' a copy.
    ''' </summary>
    Public Event _MyClick(ByVal sender As MyCalendar, ByVal clickDate As Date, ByVal dayList() As Boolean)
    ''' <summary>
    ''' Forwarded from a date cell's _MyClicking; the ByRef isCancel lets a handler veto the click
    ''' on the button.
    ''' </summary>
    Public Event _MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
    ''' <summary>
    ''' Each Clicking event is raised before its navigation; setting isCancel to True leaves the
    ''' month unchanged and suppresses the matching Click event.
    ''' </summary>
    Public Event _My翌月ボタン_Clicking(ByVal sender As MyCalendar, ByRef isCancel As Boolean)
    Public Event _My翌月ボタン_Click(sender As Object, e As EventArgs)
    Public Event _My前月ボタン_Clicking(ByVal sender As MyCalendar, ByRef isCancel As Boolean)
    Public Event _My前月ボタン_Click(sender As Object, e As EventArgs)
    Public Event _My翌年ボタン_Clicking(ByVal sender As MyCalendar, ByRef isCancel As Boolean)
    Public Event _My翌年ボタン_Click(sender As Object, e As EventArgs)
    Public Event _My前年ボタン_Clicking(ByVal sender As MyCalendar, ByRef isCancel As Boolean)
    Public Event _My前年ボタン_Click(sender As Object, e As EventArgs)
    ''' <summary>
    ''' Raised only when the close button is clicked; the control does not hide or dispose itself.
    ''' </summary>
    Public Event MyClose(ByVal sender As MyButton)

    ''' <summary>
    ''' Prefix of every date cell's Name. The digits after it, 1 to 42, are the cell's position in
    ''' the grid, so renaming a cell breaks the date, layout and click calculations.
    ''' </summary>
    Private mPicDateName As String = "MyButton"

    ''' <summary>
    ''' When True the navigation buttons are hidden and cells outside the displayed month are
    ''' disabled by makeDayInf.
    ''' </summary>
    Private mIsFixMonth As Boolean = True
    ''' <summary>
    ''' Showing or hiding the close button changes the header layout, so the setter relays out the
    ''' buttons and repaints the panel.
    ''' </summary>
    Property _MyIsクローズボタン As Boolean
        Set(value As Boolean)
            mIsCloseButton = value

            CloseButton.Visible = value
            repositioning()
            Panel1.Invalidate()
        End Set
        Get
            Return mIsCloseButton
        End Get
    End Property
    ''' <summary>
    ''' Toggles all four navigation buttons together and rebuilds the grid, because makeDayInf
    ''' disables out-of-month cells only while the month is fixed.
    ''' </summary>
    Property _MyIs月固定() As Boolean
        Set(ByVal Value As Boolean)
            mIsFixMonth = Value
            PrevMonth.Visible = Not Value
            NextMonth.Visible = Not Value
            PrevYear.Visible = Not Value
            NextYear.Visible = Not Value
            makeDayInf()
        End Set
        Get
            Return mIsFixMonth
        End Get
    End Property

    ''' <summary>
    ''' Header colors, shared by paintBase for the title bar and by drawYearMonthButton for the
    ''' navigation buttons.
    ''' </summary>
    Private mHeaderFaceColor As Color = Color.LightSteelBlue
    Private mHeaderBrightShadowColor As Color = Color.White
    Private mHeaderDarkShadowColor As Color = Color.SteelBlue
    Private mIsCloseButton As Boolean = False

    Private mIs次月_翌年ボタン表示 As Boolean = True
    ''' <summary>
    ''' Read only in MyCalendar_Load, so changing this after the control has loaded does not change
    ''' button visibility.
    ''' </summary>
    Property _MyIs次月_翌年ボタン表示() As Boolean
        Get
            Return mIs次月_翌年ボタン表示
        End Get
        Set(ByVal value As Boolean)
            mIs次月_翌年ボタン表示 = value
        End Set
    End Property
    Private mIs前月_前年ボタン表示 As Boolean = True
    ''' <summary>
    ''' Read only in MyCalendar_Load, together with the fixed-month flag.
    ''' </summary>
    Property _MyIs前月_前年ボタン表示() As Boolean
        Get
            Return mIs前月_前年ボタン表示
        End Get
        Set(ByVal value As Boolean)
            mIs前月_前年ボタン表示 = value
        End Set
    End Property
    Private mIs月移動時にクリックイベントを発生させる As Boolean = False
    Property _MyIs月移動時にクリックイベントを発生させる() As Boolean
        Get
            Return mIs月移動時にクリックイベントを発生させる
        End Get
        Set(ByVal value As Boolean)
            mIs月移動時にクリックイベントを発生させる = value
        End Set
    End Property
    Private mDefaultDay As Integer = 0
    ''' <summary>
    ''' Value indexes mDayList, so it must be between 0 and 31. The day is flagged as selected
    ''' before makeDayInf runs, so the matching cell is drawn selected. Zero clears nothing and
    ''' selects no cell.
    ''' </summary>
    Property _Myデフォルト日付() As Integer
        Set(ByVal Value As Integer)
            mDefaultDay = Value
            mDayList(Value) = True
            Panel1.Invalidate()
            makeDayInf()
        End Set
        Get
            Return mDefaultDay
        End Get
    End Property

    Private mDefaultDate As Date = Date.Today
    ''' <summary>
    ''' Setting this clears every flag in mDayList and then flags only the day of the new date. A
    ''' null date when a date is already stored leaves mDefaultDate unchanged and, since ii stays 0,
    ''' flags no day at all.
    ''' </summary>
    Property _Myデフォルト年月() As Date
        Set(ByVal Value As Date)
            ' Initialized to Nothing, which is 0 for an Integer, so the loop below flags nothing
            ' unless the else branch sets a day.
            Dim ii As Integer = Nothing
            If Not mAdo.isNullDate(mDefaultDate) And mAdo.isNullDate(Value) Then
                ReDim mDayList(31)
            Else
                ' A null date with no stored date falls back to the value from mCalendar.当日 before
                ' it is stored.
                If mAdo.isNullDate(Value) Then Value = mCalendar.当日(False)
                mDefaultDate = Value

                ii = mCalendar.日付D_Int(mDefaultDate)
            End If
            For i As Integer = 1 To 31

                mDayList(i) = False
                If i = ii Then
                    mDayList(i) = True
                End If
            Next
            Panel1.Invalidate()
            makeDayInf()

        End Set

        Get
            Return mDefaultDate
        End Get
    End Property

    ''' <summary>
    ''' Combines the displayed month with the stored day. It returns Date.MinValue when either part
    ''' is unset. DateSerial rolls an oversized day into the next month, so day 31 with a 30-day
    ''' month gives the 1st of the following month.
    ''' </summary>
    ReadOnly Property _Myクリック年月日() As Date
        Get
            If mAdo.isNullDate(_Myデフォルト年月) OrElse 0 = _Myデフォルト日付 Then
                Return Date.MinValue
            End If

            Return DateSerial(Year(_Myデフォルト年月), Month(_Myデフォルト年月), _Myデフォルト日付)
        End Get
    End Property
    Private mIs選択済みの日付の再クリックを無視 As Boolean = False

    ''' <summary>
    ''' When True, clicking an already selected cell (which makes the button report an un-click)
    ''' re-selects it instead of running the click logic; see MyButton1_MyUnClick.
    ''' </summary>
    Property Is選択済みの日付の再クリックを無視() As Boolean
        Get
            Return mIs選択済みの日付の再クリックを無視
        End Get
        Set(ByVal value As Boolean)
            mIs選択済みの日付の再クリックを無視 = value
        End Set
    End Property


    Private mIs日付複数選択可 As Boolean = False

    ''' <summary>
    ''' When False, MyButton1_MyClick clears every other day in mDayList so that only the clicked
    ''' day stays flagged. When True, the list is left as the buttons report it.
    ''' </summary>
    Property _MyIs日付複数選択可() As Boolean
        Get
            Return mIs日付複数選択可
        End Get
        Set(ByVal value As Boolean)
            mIs日付複数選択可 = value


        End Set
    End Property

    Private m無効日付リスト As Boolean()
    ''' <summary>
    ''' Indexed by day of the month. A False entry disables that day's cell in makeDayInf, so the
    ''' array needs an element for every day up to 31 of the displayed month. Nothing means no day
    ''' is disabled.
    ''' </summary>
    Property _My無効日付リスト() As Boolean()
        Get
            Return m無効日付リスト
        End Get
        Set(value As Boolean())
            m無効日付リスト = value
            makeDayInf()
        End Set
    End Property
    Private mIsExtraデータ表示 As Boolean
    ''' <summary>
    ''' Checked in MyButton1_MyAfterPaint before the extra text is drawn on a cell.
    ''' </summary>
    Property _MyIsExtraデータ表示() As Boolean
        Set(ByVal Value As Boolean)

            mIsExtraデータ表示 = Value

        End Set
        Get
            Return mIsExtraデータ表示
        End Get
    End Property
    ''' <summary>
    ''' The four arrays are parallel and indexed 1 to 42 by grid cell, which is the days since
    ''' _My表示開始年月日 plus 1; element 0 is never written.
    ''' </summary>
    Private mExtra表示データフォント名(42) As String
    Private mExtra表示データフォントサイズ(42) As Integer
    Private mExtra表示データ色(42) As Color
    Private mExtra表示データ(42) As String

    ''' <summary>
    ''' Returns the extra text for a date inside the current 42-day grid, or an empty string outside
    ''' it. For example, the 3rd date of the grid is offset 2 and is read from element 3.
    ''' </summary>
    Function _MyExtra表示データ取得(ByVal i日付 As Date) As String
        If (m表示開始年月日 <= i日付 AndAlso i日付 <= m表示終了年月日) Then
            Dim ix As Integer = DateDiff(DateInterval.Day, m表示開始年月日, i日付)

            Return mExtra表示データ(ix + 1)
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Stores text, color, font name and size for one grid cell. The slot is found from the date's
    ''' offset within the current grid, so stored data stays with the grid position when the month
    ''' changes. Dates outside the grid are ignored.
    ''' </summary>
    Sub _MyExtra表示データ設定(ByVal i日付 As Date _
                               , ByVal i文字 As String _
                               , ByVal i文字色 As Color _
                               , ByVal i文字フォント名 As String _
                               , ByVal i文字フォントサイズ As Integer)

        ' Date.MinValue clears all four arrays: ReDim without Preserve recreates each one with the
        ' same upper bound (42) and default values.
        If (Date.MinValue = i日付) Then
            ReDim mExtra表示データ(UBound(mExtra表示データ))
            ReDim mExtra表示データ色(UBound(mExtra表示データ))
            ReDim mExtra表示データフォント名(UBound(mExtra表示データ))
            ReDim mExtra表示データフォントサイズ(UBound(mExtra表示データ))
            Return
        End If
        If (m表示開始年月日 <= i日付 AndAlso i日付 <= m表示終了年月日) Then
            Dim ix As Integer = DateDiff(DateInterval.Day, m表示開始年月日, i日付)
            mExtra表示データ(ix + 1) = i文字
            mExtra表示データフォント名(ix + 1) = i文字フォント名
            mExtra表示データフォントサイズ(ix + 1) = i文字フォントサイズ

            mExtra表示データ色(ix + 1) = i文字色
        End If
    End Sub
    Private mTextFont As System.Drawing.Font

    ''' <summary>
    ''' Defaults to the font created in New; the day numbers themselves are drawn with the font that
    ''' makeDayInf sets on each cell.
    ''' </summary>
    Property _My文字フォント() As System.Drawing.Font
        Set(value As System.Drawing.Font)
            mTextFont = value
        End Set
        Get
            Return mTextFont
        End Get
    End Property

    Private mTodayTextColor As Color = Color.White
    Private mTodayFaceColor As Color = Color.MistyRose
    ''' <summary>
    ''' The today colors are only stored here; of them, makeDayInf applies just the face color, to
    ''' today's cell.
    ''' </summary>
    Property _My当日_文字色() As System.Drawing.Color
        Set(value As System.Drawing.Color)
            mTodayTextColor = value
        End Set
        Get
            Return mTodayTextColor
        End Get
    End Property

    Property _My当日_表面色() As System.Drawing.Color
        Set(value As System.Drawing.Color)
            mTodayFaceColor = value
        End Set
        Get
            Return mTodayFaceColor
        End Get
    End Property

    Private mTodayBrightShadowColor As Color

    Property _My当日_左上枠色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mTodayBrightShadowColor = Value
        End Set
        Get
            Return mTodayBrightShadowColor
        End Get
    End Property

    Private mTodayDarkShadowColor As Color

    Property _My当日_右下枠色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mTodayDarkShadowColor = Value
        End Set
        Get
            Return mTodayDarkShadowColor
        End Get
    End Property

    Private mTextColor As Color = Color.Black
    ''' <summary>
    ''' New copies this and the other state colors into each cell through setDayColor. makeDayInf
    ''' assigns this text color but then always overrides it by weekday or holiday.
    ''' </summary>
    Property _My通常_文字色() As System.Drawing.Color
        Set(value As System.Drawing.Color)
            mTextColor = value
        End Set
        Get
            Return mTextColor
        End Get
    End Property

    Private mFaceColor As Color = Color.White
    ''' <summary>
    ''' Re-read by makeDayInf on every rebuild, so a change here reaches the cells the next time the
    ''' grid is rebuilt.
    ''' </summary>
    Property _My通常_表面色() As System.Drawing.Color
        Set(value As System.Drawing.Color)
            mFaceColor = value
        End Set
        Get
            Return mFaceColor
        End Get
    End Property

    Private mBrightShadowColor As Color = Color.White
    Property _My通常_左上枠色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mBrightShadowColor = Value
        End Set
        Get
            Return mBrightShadowColor
        End Get
    End Property

    Private mDarkShadowColor As Color = Color.White
    Property _My通常_右下枠色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mDarkShadowColor = Value
        End Set
        Get
            Return mDarkShadowColor
        End Get
    End Property

    Private mSelectedTextColor As Color = Color.White
    Property _My選択中_文字色() As System.Drawing.Color
        Set(value As System.Drawing.Color)
            mSelectedTextColor = value
        End Set
        Get
            Return mSelectedTextColor
        End Get
    End Property


    Private mSelectedFaceColor As Color = Color.FromArgb(255, 166, 166, 166)
    Property _My選択中_表面色() As System.Drawing.Color
        Set(value As System.Drawing.Color)
            mSelectedFaceColor = value
        End Set
        Get
            Return mSelectedFaceColor
        End Get
    End Property


    Private mSelectedBrightShadowColor As Color = Color.FromArgb(255, 96, 96, 96)

    Property _My選択中_左上枠色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mSelectedBrightShadowColor = Value
        End Set
        Get
            Return mSelectedBrightShadowColor
        End Get
    End Property

    Private mSelectedDarkShadowColor As Color = Color.FromArgb(255, 136, 136, 136)
    Property _My選択中_右下枠色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mSelectedDarkShadowColor = Value
        End Set
        Get
            Return mSelectedDarkShadowColor
        End Get
    End Property

    Private mFocusTextColor As Color = Color.Black
    Property _Myフォーカス_文字色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mFocusTextColor = Value
        End Set
        Get
            Return mFocusTextColor
        End Get
    End Property
    Private mFocusFaceColor As Color = Color.FromArgb(255, 220, 220, 220)

    Property _Myフォーカス_表面色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mFocusFaceColor = Value
        End Set
        Get
            Return mFocusFaceColor
        End Get
    End Property
    Private mFocusBrightShadowColor As Color = Color.White
    Property _Myフォーカス_左上枠色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mFocusBrightShadowColor = Value
        End Set
        Get
            Return mFocusBrightShadowColor
        End Get
    End Property


    Private mFocusDarkShadowColor As Color = Color.FromArgb(255, 134, 134, 134)
    Property _Myフォーカス_右下枠色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mFocusDarkShadowColor = Value
        End Set
        Get
            Return mFocusDarkShadowColor
        End Get
    End Property
    Private mDisableTextColor As Color = Color.FromArgb(255, 192, 192, 192)
    Property _My無効_文字色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mDisableTextColor = Value
        End Set
        Get
            Return mDisableTextColor
        End Get
    End Property
    Private mDisableFaceColor As Color = Color.White
    Property _My無効_表面色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mDisableFaceColor = Value
        End Set
        Get
            Return mDisableFaceColor
        End Get
    End Property

    Private mDisableBrightShadowColor As Color = Color.White
    Property _My無効_左上枠色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mDisableBrightShadowColor = Value
        End Set
        Get
            Return mDisableBrightShadowColor
        End Get
    End Property

    Private mDisableDarkShadowColor As Color = Color.White
    Property _My無効_右下枠色() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            mDisableDarkShadowColor = Value
        End Set
        Get
            Return mDisableDarkShadowColor
        End Get
    End Property


    ''' <summary>
    ''' Grid geometry: mTopPicDate is the y of the first cell row and mFrameSize the frame inset.
    ''' mWidthPicDate and mLeftPicDate start at 0 and are filled in by paintBase.
    ''' </summary>
    Private mTopPicDate As Integer = 40
    Private mWidthPicDate As Integer = 0
    Private mLeftPicDate As Integer = 0
    Private mFrameSize As Integer = 4
    ''' <summary>
    ''' First and last dates of the 42-cell grid, set by makeDayInf; the extra-data methods and the
    ''' paint handler count cells from the start date.
    ''' </summary>
    Private m表示開始年月日 As Date
    Private m表示終了年月日 As Date

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If mFaceColor.Equals(Color.Empty) Then
            mFaceColor = Color.White
            mBrightShadowColor = mFaceColor
            mDarkShadowColor = mFaceColor
        End If

        If mDisableFaceColor.Equals(Color.Empty) Then
            mDisableFaceColor = Color.White
            mDisableBrightShadowColor = mDisableFaceColor
            mDisableDarkShadowColor = mDisableFaceColor
        End If

        If mTextFont Is Nothing Then
            mTextFont = mGraphic.drawフォント作成("ＭＳ ゴシック", 9, False)
        End If

        Dim pBtn As MyButton
        ' MyButton1 is cell 1 and serves as the size template. Width splits the panel's inner
        ' width into 7 columns and Height splits the space below mTopPicDate into 6 rows; the
        ' Double results of "/" are rounded when they are stored.
        With MyButton1
            .Top = mTopPicDate
            .Width = (Panel1.Width - (mFrameSize * 2 + 1 + 1)) / 7
            .Left = mFrameSize + 1
            .Height = (Panel1.Height - (mFrameSize * 2 + 1 + 1 + mTopPicDate)) / 6
            For row As Integer = 1 To 6
                For col As Integer = 0 To 6
                    ' The designer's MyButton1 already exists with its handlers, so only the other
                    ' 41 cells are created and wired to the same handlers here.
                    If row = 1 And col = 0 Then
                        pBtn = MyButton1
                    Else
                        pBtn = New MyButton()
                        AddHandler pBtn._MyPainted, AddressOf MyButton1_MyAfterPaint
                        AddHandler pBtn._MyPaint直前のリスト, AddressOf MyButton1_MyPaint直前のリスト
                        AddHandler pBtn._MyPainting, AddressOf MyButton1_MyBeforePaint
                        AddHandler pBtn._MyClicking, AddressOf MyButton1_MyClicking
                        AddHandler pBtn._MyClick, AddressOf MyButton1_MyClick
                        AddHandler pBtn._MyUnClick, AddressOf MyButton1_MyUnClick
                        AddHandler pBtn._MyDoubleClick, AddressOf MyButton1_MyDoubleClick
                        Panel1.Controls.Add(pBtn)
                        ' Cell numbers run row by row: row 2, column 3 gives (2 - 1) * 7 + 3 + 1 =
                        ' 11, so the name is the prefix followed by 11.
                        pBtn.Name = mPicDateName & CStr((row - 1) * 7 + col + 1)
                        pBtn._Myボタンタイプ = en.ButtonType.日付ボタン
                        pBtn.Top = .Top + (row - 1) * .Height
                        pBtn.Width = .Width
                        pBtn.Height = .Height
                        pBtn.Left = .Left + col * .Width
                    End If
                    setDayColor(pBtn, col)
                Next
            Next
            ' Runs once all 42 cells exist, so every cell gets its date and state for the default
            ' month.
            makeDayInf()
        End With

        PrevMonth.Visible = Not _MyIs月固定

        NextMonth.Visible = Not _MyIs月固定

        PrevYear.Visible = Not _MyIs月固定

        NextYear.Visible = Not _MyIs月固定
    End Sub

    ''' <summary>
    ''' weekday is the grid column: 0 is red and 6 is blue, matching the weekday labels in
    ''' paintBase. The per-date pass in makeDayInf later overrides these text colors.
    ''' </summary>
    Private Sub setDayColor(ByVal btn As MyButton, ByVal weekday As Integer)
        If 0 = weekday Then
            btn._My通常_文字色 = Color.Red
        ElseIf 6 = weekday Then
            btn._My通常_文字色 = Color.Blue
        Else
            btn._My通常_文字色 = Color.Black
        End If


        btn._My通常_表面色 = Me._My通常_表面色
        btn._My通常_左上枠色 = Me._My通常_左上枠色
        btn._My通常_右下枠色 = Me._My通常_右下枠色

        btn._My選択中_文字色 = Me._My選択中_文字色
        btn._My選択中_表面色 = Me._My選択中_表面色
        btn._My選択中_左上枠色 = Me._My選択中_左上枠色
        btn._My選択中_右下枠色 = Me._My選択中_右下枠色

        btn._Myフォーカス_文字色 = Me._Myフォーカス_文字色
        btn._Myフォーカス_表面色 = Me._Myフォーカス_表面色
        btn._Myフォーカス_右下枠色 = Me._Myフォーカス_右下枠色
        btn._Myフォーカス_左上枠色 = Me._Myフォーカス_左上枠色

        btn._My無効_文字色 = Me._My無効_文字色
        ' Disabled cells borrow the normal face color, with its top-left and bottom-right frame
        ' colors swapped.
        btn._My無効_表面色 = Me._My通常_表面色
        btn._My無効_右下枠色 = Me._My通常_左上枠色
        btn._My無効_左上枠色 = Me._My通常_右下枠色


    End Sub
    ReadOnly Property _My表示開始年月日() As Date
        Get
            Return m表示開始年月日

        End Get
    End Property
    ReadOnly Property _My表示終了年月日() As Date
        Get
            Return m表示終了年月日
        End Get
    End Property

    Private mDayButtonList() As MyButton

    ''' <summary>
    ''' Rebuilds the date, colors, enabled state and selection of every cell for the month in
    ''' _Myデフォルト年月, and rebuilds mDayButtonList so that days of that month map to their cells.
    ''' Called from New and from the setters of the default month, default day, fixed-month flag and
    ''' disabled-day list.
    ''' </summary>
    Private Sub makeDayInf()
        Dim pBtn As MyButton
        Dim c As Object
        Dim dt As Date
        Dim curday As Integer
        Dim w0 As Integer
        m表示開始年月日 = Nothing
        m表示終了年月日 = Nothing

        Dim curyear As Integer = Year(_Myデフォルト年月)
        Dim curmonth As Integer = Month(_Myデフォルト年月)

        ' With k as the weekday index that mCalendar.曜日_Index gives for the first of the month,
        ' cell n shows day n - k + 1. For k = 3, cell 1 is day -1 and cell 3 is day 1; DateSerial
        ' rolls days below 1 back into the previous month.
        w0 = -mCalendar.曜日_Index(mCalendar.月初(_Myデフォルト年月), True)

        m表示開始年月日 = DateSerial(curyear, curmonth, 1 - (mCalendar.曜日_Index(mCalendar.月初(_Myデフォルト年月), True) - 1))
        ' The grid always spans 42 days, so the end is the start plus 41 days.
        m表示終了年月日 = DateSerial(Year(m表示開始年月日), Month(m表示開始年月日), mCalendar.日付D_Int(m表示開始年月日) + 42 - 1)

        ' Reallocated on every rebuild; only days that belong to the displayed month get a cell,
        ' so days the month lacks (for example the 31st of a 30-day month) stay Nothing.
        ReDim mDayButtonList(31)

        For Each c In Panel1.Controls
            pBtn = TryCast(c, MyButton)
            If pBtn IsNot Nothing Then
                With pBtn
                    If (Microsoft.VisualBasic.Mid(.Name, 1, Len(mPicDateName)) = mPicDateName) Then
                        Dim dayCount As Integer = fc.ToInt(Mid(.Name, Len(mPicDateName) + 1), False)
                        dt = DateSerial(curyear, curmonth, dayCount + w0 + 1)

                        ' The start date is already set above, so this only applies if it is still
                        ' Date.MinValue. The end date is overwritten with each visited cell's
                        ' date, in Panel1.Controls order.
                        If (Date.MinValue = m表示開始年月日) Then m表示開始年月日 = dt
                        m表示終了年月日 = dt

                        curday = mCalendar.日付D_Int(dt)
                        If (curmonth = Month(dt)) Then
                            mDayButtonList(curday) = pBtn
                        End If
                        ._My文字列フォント = mGraphic.drawフォント作成("Times New Roman", 10.0!, True)
                        ._My文字列 = CStr(curday)

                        ._My通常_文字色 = _My通常_文字色

                        ' Holidays come first when a holiday source exists. Otherwise the first
                        ' character of the weekday string picks blue for 土 and red for 日. Each
                        ' disabled text color is a translucent (alpha &H60) version of the
                        ' matching color.
                        If (mCashManager.Holiday IsNot Nothing AndAlso mCashManager.Holiday.IsHoliday(dt)) Then
                            ._My通常_文字色 = Color.Red
                            ._My無効_文字色 = Color.FromArgb(&H60, &HFF, 0, 0)
                        Else
                            If "土" = Microsoft.VisualBasic.Mid(mCalendar.曜日_String(dt), 1, 1) Then
                                ._My通常_文字色 = Color.Blue
                                ._My無効_文字色 = Color.FromArgb(&H60, 0, 0, &HFF)
                            ElseIf "日" = Microsoft.VisualBasic.Mid(mCalendar.曜日_String(dt), 1, 1) Then
                                ._My通常_文字色 = Color.Red
                                ._My無効_文字色 = Color.FromArgb(&H60, &HFF, 0, 0)
                            Else
                                ._My通常_文字色 = Color.Black
                                ._My無効_文字色 = Color.FromArgb(&H60, &HC0, &HC0, &HC0)
                            End If
                        End If

                        ._Myフォーカス_文字色 = ._My通常_文字色
                        ._My通常_表面色 = _My通常_表面色
                        If (.Enabled = False) Then
                            .Enabled = True
                        End If
                        ' Selection is cleared first, so a cell ends up selected only when its day
                        ' equals _Myデフォルト日付 and that day is flagged in mDayList.
                        ._MyIs選択状態 = False
                        ' Days from neighboring months are greyed, and they can only be clicked
                        ' while the month is not fixed.
                        If (curmonth <> Month(dt)) Then
                            ._My通常_文字色 = Color.FromArgb(255, 200, 200, 200)
                            If (_MyIs月固定) Then
                                .Enabled = False
                            End If

                        Else
                            ._Myボタンタイプ = en.ButtonType.選択式ボタン

                            ' The disabled-day list is indexed by day of the month, so it must
                            ' reach the largest day shown.
                            If (m無効日付リスト IsNot Nothing AndAlso m無効日付リスト(curday) = False) Then
                                .Enabled = False
                            Else
                                .Enabled = True
                                If (._MyIs選択状態 OrElse (_Myデフォルト日付 = mCalendar.日付D_Int(dt) AndAlso mDayList(_Myデフォルト日付))) Then
                                    ._MyIs選択状態 = True
                                Else
                                    ' Today's face color is used only when a default day is set
                                    ' and today's cell is not selected.
                                    If 0 < _Myデフォルト日付 Then

                                        If Date.Today.Equals(dt) Then
                                            ._My通常_表面色 = _My当日_表面色
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End With
            End If

        Next

    End Sub
    ''' <summary>
    ''' Lays out the close and navigation buttons from the panel width and places the 42 cells. The
    ''' cell width comes from mWidthPicDate, which is 0 until paintBase has run, so cells laid out
    ''' before the first paint have zero width.
    ''' </summary>
    Private Sub repositioning()
        Dim closeButtonWidth As Integer = CloseButton.Width
        Dim TitleLeft As Integer = 0
        With CloseButton
            .Top = 6
            .Height = 14
            .Left = Panel1.Width - .Width - (mFrameSize * 2) + 1
            .Visible = mIsCloseButton
            If (mIsCloseButton) Then
                TitleLeft = 32
            Else
                closeButtonWidth = 0
            End If
        End With

        Dim PrevMonthWidth As Integer = 28 + closeButtonWidth
        Dim PrevMonthmarginx0 = 10

        With PrevMonth
            .Top = 6
            ' Narrower panels get smaller navigation buttons and margins: above 185 px the buttons
            ' are 20 wide, above 170 px 14 wide, and otherwise 12 wide.
            If Panel1.Width > 185 Then
                .Width = 20
            ElseIf (Panel1.Width > 170) Then
                .Width = 14
                PrevMonthmarginx0 = 6
                PrevMonthWidth = 24 - closeButtonWidth + TitleLeft
            Else
                .Width = 12
                PrevMonthmarginx0 = 2
                PrevMonthWidth = 28 - closeButtonWidth + TitleLeft
            End If
            .Height = 14
            .Left = 1 + mFrameSize + .Width + PrevMonthmarginx0
        End With

        With PrevYear
            .Top = PrevMonth.Top
            .Width = PrevMonth.Width
            .Height = PrevMonth.Height
            ' The year button sits just left of the month button, and on the right side NextYear
            ' sits just right of NextMonth.
            .Left = PrevMonth.Left - .Width - 1
        End With

        With NextMonth
            .Left = Panel1.Width - (1 + mFrameSize + PrevMonth.Width) - PrevMonthWidth
            .Top = PrevMonth.Top
            .Width = PrevMonth.Width
            .Height = PrevMonth.Height
        End With

        With NextYear
            .Top = PrevMonth.Top
            .Width = PrevMonth.Width
            .Height = PrevMonth.Height
            .Left = NextMonth.Left + .Width + 1
        End With

        Dim WidthPicDate As Integer = mWidthPicDate
        Dim HeightPicDate As Integer = (Panel1.Height - (mFrameSize * 2 + 1 + 1 + mTopPicDate)) / 6
        Dim pBtn As MyButton
        For Each c As Object In Panel1.Controls
            pBtn = TryCast(c, MyButton)
            If pBtn IsNot Nothing Then
                If (Microsoft.VisualBasic.Mid(pBtn.Name, 1, Len(mPicDateName)) = mPicDateName) Then
                    Dim dayCount As Integer = fc.ToInt(Mid(pBtn.Name, Len(mPicDateName) + 1), False)
                    ' Cell n goes to column (n - 1) Mod 7 and row (n - 1) \ 7. Cell 9 lands in
                    ' column 1 of row 1 (both counted from 0), one cell width right of
                    ' mLeftPicDate and one row below MyButton1.
                    Dim rectl As Integer = mLeftPicDate + ((dayCount - 1) Mod 7) * WidthPicDate
                    Dim rectt As Integer = MyButton1.Top + HeightPicDate * ((dayCount - 1) \ 7)

                    With pBtn
                        .Left = rectl
                        .Top = rectt
                        .Width = WidthPicDate
                        .Height = HeightPicDate

                    End With
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Paints the outer frame, a sunken inner frame, the header with the month string from
    ''' mCalendar.和暦YM, a separator line and the seven weekday labels. It also stores the cell width
    ''' and left edge that repositioning reads.
    ''' </summary>
    Private Sub paintBase(ByVal g As Graphics)
        Dim bRect As System.Drawing.Rectangle = New Rectangle(0, 0, Panel1.Width, Panel1.Height)
        Dim ymds As String = mCalendar.和暦YM(_Myデフォルト年月, False)
        Dim tcol As Color = Panel1.BackColor
        ' 土台の枠を描く
        Dim g3dd As g3D_Data
        g3dd.表面色 = tcol
        g3dd.明影色 = Color.White
        g3dd.暗影色 = Color.FromArgb(255, 192, 192, 192)
        g3dd.文字フォント = Nothing
        g3dd.文字列 = ""
        mGraphic.draw3D矩形(g, _
                            0, _
                            0, _
                            bRect.Width - 1, _
                            bRect.Height - 1, _
                            g3dd)

        ' Swapping the shadow colors makes the inner frame look sunken inside the raised outer
        ' frame.
        Dim SDCol As Color = g3dd.暗影色
        g3dd.暗影色 = Color.FromArgb(255, 245, 245, 245)
        g3dd.明影色 = SDCol
        mGraphic.draw3D矩形(g, _
                                -1 + mFrameSize, _
                                -1 + mFrameSize, _
                                bRect.Width - 1 - mFrameSize, _
                                bRect.Height - 1 - mFrameSize, _
                                g3dd)

        'ヘッダー部
        With g3dd
            .文字色 = Color.Black
            .表面色 = mHeaderFaceColor
            .暗影色 = mHeaderDarkShadowColor
            .明影色 = .表面色
            .文字列 = ymds
            .文字表示位置 = en.表示位置.中央
            .文字フォント = mGraphic.drawフォント作成("ＭＳ ゴシック", 9.0!, True)
            ' The header text is shifted further left (-10 instead of -4) while the close button
            ' is shown.
            If (mIsCloseButton) Then
                .文字表示X座標 = -10
            Else
                .文字表示X座標 = -4
            End If
        End With
        Dim ActRectl As Integer = 1 + mFrameSize
        Dim ActRectt As Integer = 1 + mFrameSize
        Dim ActRectw As Integer = 1 + bRect.Width - (0 + mFrameSize) * 2
        Dim ActRecth As Integer = 15
        mGraphic.draw3Dボタン(g, _
            ActRectl, ActRectt, ActRectw, ActRectt + ActRecth, _
            g3dd)
        ' The header font is created per paint and disposed once drawn.
        g3dd.文字フォント.Dispose()
        ' With mTopPicDate = 40 and ActRecth = 15, the separator is drawn at y = 38 and the
        ' weekday labels start at 38 - 15 + 1 = 24 and are 12 high.
        ActRectt = mTopPicDate - 2
        ActRectl = ActRectl + 2
        ActRectw = ActRectw - 2
        mGraphic.draw直線(g, ActRectl, ActRectt, ActRectw, ActRectt, Color.DarkKhaki, 1)
        Dim WidthPicDate As Integer = (Panel1.Width - (mFrameSize * 2 + 1 + 1)) / 7
        mWidthPicDate = WidthPicDate

        mLeftPicDate = mFrameSize + 1
        ActRectt = ActRectt - ActRecth + 1
        Dim rectl As Integer = mLeftPicDate
        Dim rectt As Integer = ActRectt
        Dim weekFont As System.Drawing.Font = mGraphic.drawフォント作成("ＭＳ ゴシック", 9.0!, False)
        For i As Integer = 0 To 6
            If (0 = i) Then
                g3dd.文字色 = Color.Red
            ElseIf (6 = i) Then
                g3dd.文字色 = Color.Blue
            Else
                g3dd.文字色 = Color.Black
            End If

            g3dd.表面色 = Panel1.BackColor
            g3dd.暗影色 = g3dd.表面色
            g3dd.明影色 = g3dd.表面色
            ' Takes the i+1-th character of the weekday string, so the labels go from column 0 to
            ' 6 in the same order as the grid columns.
            g3dd.文字列 = Mid("日月火水木金土", i + 1, 1)
            g3dd.文字フォント = weekFont
            g3dd.文字表示位置 = en.表示位置.中央
            g3dd.文字表示X座標 = 0
            mGraphic.draw3Dボタン(g, _
                                rectl, rectt, _
                                rectl + mWidthPicDate - 1, rectt + 12, g3dd)

            rectl += mWidthPicDate
        Next
        weekFont.Dispose()
    End Sub


    ''' <summary>
    ''' paintBase must run first, because repositioning sizes the cells from the mWidthPicDate it
    ''' stores.
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

        paintBase(e.Graphics)
        repositioning()
    End Sub

    ''' <summary>
    ''' Moves to the first of the next month. Setting _Myデフォルト年月 clears mDayList and flags day 1,
    ''' and setting the day to 1 flags it again; each setter rebuilds the grid before the Click
    ''' event is raised.
    ''' </summary>
    Private Sub NextMonth_MyClick(sender As Object, e As EventArgs) Handles NextMonth._MyClick
        Dim cancel As Boolean = False
        RaiseEvent _My翌月ボタン_Clicking(Me, cancel)
        If cancel Then
            Return
        End If

        _Myデフォルト年月 = mCalendar.月初(mCalendar.翌月または前月(_Myデフォルト年月, 1))
        _Myデフォルト日付 = 1
        RaiseEvent _My翌月ボタン_Click(sender, e)

        Me.Refresh()

    End Sub


    Private Sub NextMonth_MyBeforePaint(sender As MyButton, GraphicControl As System.Drawing.Graphics, Status As FCLib.en.ボタン_表示状態, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles NextMonth._MyPainting
        ' IsNoDisp is set so the button's own drawing is replaced by the header-colored face and
        ' arrow drawn here.
        IsNoDisp = True
        drawMonthButton(sender, GraphicControl, Status)
    End Sub

    Private Sub PrevMonth_MyClick(sender As Object, e As EventArgs) Handles PrevMonth._MyClick
        Dim cancel As Boolean = False
        RaiseEvent _My前月ボタン_Clicking(Me, cancel)
        If cancel Then
            Return
        End If
        ' Returns without moving once the displayed month is on or before the fixed date parsed
        ' from the literal through DateJp.CDate.
        Dim cdt As Date = DateJp.[CDate](mCalendar.西暦YMD(_Myデフォルト年月))
        If cdt <= DateJp.[CDate]("明治01年10月7日") Then Return
        _Myデフォルト年月 = mCalendar.月初(mCalendar.翌月または前月(_Myデフォルト年月, -1))
        _Myデフォルト日付 = 1

        RaiseEvent _My前月ボタン_Click(sender, e)
        Me.Refresh()
    End Sub

    Private Sub PrevMonth_MyBeforePaint(sender As MyButton, GraphicControl As System.Drawing.Graphics, Status As FCLib.en.ボタン_表示状態, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles PrevMonth._MyPainting
        IsNoDisp = True
        drawMonthButton(sender, GraphicControl, Status)
    End Sub

    ''' <summary>
    ''' Fills the navigation button with header colors according to status and returns the arrow
    ''' color through buttonColor. Selected swaps the shadow colors, normal is flat and focus is
    ''' raised; any other status leaves the colors at their default Color values.
    ''' </summary>
    Private Sub drawYearMonthButton( _
                                    ByVal sender As MyButton _
                                    , GDIGraphics As System.Drawing.Graphics _
                                    , ByVal status As FCLib.en.ボタン_表示状態 _
                                    , ByRef buttonColor As Color)

        Dim g3dd As g3D_Data

        g3dd.文字フォント = Nothing
        g3dd.文字列 = ""

        If (en.ボタン_表示状態.選択中 = status) Then
            g3dd.表面色 = Me.mHeaderFaceColor
            g3dd.明影色 = Me.mHeaderDarkShadowColor
            g3dd.暗影色 = Me.mHeaderBrightShadowColor
            buttonColor = sender._My選択中_文字色

        ElseIf (en.ボタン_表示状態.通常 = status) Then
            g3dd.表面色 = Me.mHeaderFaceColor
            g3dd.明影色 = Me.mHeaderFaceColor
            g3dd.暗影色 = Me.mHeaderFaceColor

            buttonColor = sender._My通常_文字色

        ElseIf (en.ボタン_表示状態.フォーカス = status) Then
            g3dd.表面色 = Me.mHeaderFaceColor
            g3dd.明影色 = Me.mHeaderBrightShadowColor
            g3dd.暗影色 = Me.mHeaderDarkShadowColor

            buttonColor = sender._Myフォーカス_文字色
        End If

        mGraphic.draw3Dボタン(GDIGraphics, 0, 0, sender.Width - 1, sender.Height - 1, g3dd)

    End Sub
    ''' <summary>
    ''' Draws a filled triangle 5 wide and 10 tall. For a width of 20, x0 = 15 / 2, which rounds to
    ''' 8, giving points (8,2), (13,7) and (8,12), which point right. For PrevMonth the X values are
    ''' swapped to (13,2), (8,7) and (13,12), which point left.
    ''' </summary>
    Private Sub drawMonthButton( _
                                ByVal sender As MyButton _
                                , GDIGraphics As System.Drawing.Graphics _
                                , ByVal Status As FCLib.en.ボタン_表示状態)

        Dim buttonColor As Color
        drawYearMonthButton(sender, GDIGraphics, Status, buttonColor)

        Dim sakey As Point() = New Point(2) {}
        sakey(0).X = (sender.Width - 5) / 2
        sakey(0).Y = 2
        sakey(1).X = sakey(0).X + 5
        sakey(1).Y = sakey(0).Y + 5
        sakey(2).X = sakey(0).X
        sakey(2).Y = sakey(1).Y + 5
        If LCase(sender.Name) = LCase("PrevMonth") Then
            '' 左右逆の図形を表示
            Dim swap As Point
            swap.X = sakey(1).X
            sakey(1).X = sakey(0).X
            sakey(0).X = swap.X
            sakey(2).X = swap.X
        End If
        mGraphic.draw多角形_塗りつぶし(GDIGraphics, sakey, buttonColor)

    End Sub
    ''' <summary>
    ''' Draws a seven-point double arrow with fsize 5. For a width of 20 the NextYear points are
    ''' (5,2), (10,7), (10,2), (15,7), (10,12), (10,7) and (5,12). PrevYear rebuilds them from y = 7
    ''' as (5,7), (10,2), (10,7), (15,2), (15,12), (10,7) and (10,12).
    ''' </summary>
    Private Sub drawYearButton( _
                                ByVal sender As MyButton _
                                , GDIGraphics As System.Drawing.Graphics _
                                , ByVal Status As FCLib.en.ボタン_表示状態)

        Dim buttonColor As Color
        drawYearMonthButton(sender, GDIGraphics, Status, buttonColor)

        Dim fsize As Integer = 5

        Dim sakey As Point() = New Point(6) {}
        sakey(0).X = (sender.Width - fsize * 2) / 2
        sakey(0).Y = 2
        sakey(1).X = sakey(0).X + fsize
        sakey(1).Y = sakey(0).Y + fsize
        sakey(2).X = sakey(1).X
        sakey(2).Y = sakey(1).Y - fsize
        sakey(3).X = sakey(2).X + fsize
        sakey(3).Y = sakey(2).Y + fsize
        sakey(4).X = sakey(3).X - fsize
        sakey(4).Y = sakey(3).Y + fsize
        sakey(5).X = sakey(4).X
        sakey(5).Y = sakey(4).Y - fsize
        sakey(6).X = sakey(5).X - fsize
        sakey(6).Y = sakey(5).Y + fsize
        If (LCase(sender.Name) = LCase("PrevYear")) Then

            sakey(0).Y = 2 + fsize
            sakey(1).X = sakey(0).X + fsize
            sakey(1).Y = sakey(0).Y - fsize
            sakey(2).X = sakey(1).X
            sakey(2).Y = sakey(0).Y
            sakey(3).X = sakey(2).X + fsize
            sakey(3).Y = sakey(1).Y
            sakey(4).X = sakey(3).X
            sakey(4).Y = sakey(2).Y + fsize
            sakey(5).X = sakey(4).X - fsize
            sakey(5).Y = sakey(2).Y
            sakey(6).X = sakey(1).X
            sakey(6).Y = sakey(4).Y


        End If

        mGraphic.draw多角形_塗りつぶし(GDIGraphics, sakey, buttonColor)

    End Sub

    Private Sub PrevYear_MyClick(sender As Object, e As EventArgs) Handles PrevYear._MyClick
        Dim cancel As Boolean = False
        RaiseEvent _My前年ボタン_Clicking(Me, cancel)

        If cancel Then
            Return
        End If
        Dim cdt As Date = DateJp.[CDate](mCalendar.西暦YMD(_Myデフォルト年月))
        ' Has the same kind of lower limit as the previous-month button, but with its own fixed
        ' date; the next-year button has no limit.
        If cdt <= DateJp.[CDate]("明治02年9月7日") Then Return
        _Myデフォルト年月 = mCalendar.月初(mCalendar.翌年または前年(_Myデフォルト年月, -1))
        _Myデフォルト日付 = 1

        RaiseEvent _My前年ボタン_Click(sender, e)

        Me.Refresh()

    End Sub

    Private Sub PrevYear_MyBeforePaint(sender As MyButton, GraphicControl As System.Drawing.Graphics, Status As FCLib.en.ボタン_表示状態, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles PrevYear._MyPainting
        IsNoDisp = True
        drawYearButton(sender, GraphicControl, Status)
    End Sub

    Private Sub NextYear_MyClick(sender As Object, e As EventArgs) Handles NextYear._MyClick
        Dim cancel As Boolean = False
        RaiseEvent _My翌年ボタン_Clicking(Me, cancel)
        If cancel Then
            Return
        End If

        _Myデフォルト年月 = mCalendar.月初(mCalendar.翌年または前年(_Myデフォルト年月, 1))
        _Myデフォルト日付 = 1

        RaiseEvent _My翌年ボタン_Click(sender, e)

        Me.Refresh()
    End Sub

    Private Sub NextYear_MyBeforePaint(sender As MyButton, GraphicControl As System.Drawing.Graphics, Status As FCLib.en.ボタン_表示状態, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles NextYear._MyPainting
        IsNoDisp = True
        drawYearButton(sender, GraphicControl, Status)

    End Sub

    ''' <summary>
    ''' A double click that leaves the cell unselected is handled like an un-click, so it runs the
    ''' same reselect or click logic.
    ''' </summary>
    Private Sub MyButton1_MyDoubleClick(sender As Object, e As System.EventArgs) Handles MyButton1._MyDoubleClick
        Dim pBtn As MyButton = CType(sender, MyButton)
        If (pBtn._MyIs選択状態 = False) Then
            MyButton1_MyUnClick(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' With re-click ignoring on, an un-click puts the cell back into the selected state and stops.
    ''' Otherwise it is handled exactly like a click.
    ''' </summary>
    Private Sub MyButton1_MyUnClick(sender As Object, e As System.EventArgs) Handles MyButton1._MyUnClick
        Dim pBtn As MyButton = CType(sender, MyButton)
        If (Is選択済みの日付の再クリックを無視) Then
            If (pBtn._MyIs選択状態 = False) Then
                pBtn._MyIs選択状態 = True
                Return
            End If
        End If

        MyButton1_MyClick(sender, e)

    End Sub
    Private Sub MyButton1_MyClicking(sender As MyButton, ByRef isCancel As Boolean) Handles MyButton1._MyClicking
        RaiseEvent _MyClicking(sender, isCancel)
    End Sub
    ''' <summary>
    ''' Works out the clicked date from the cell number and its day text, updates the selection
    ''' list, raises _MyClick and then moves the display when the date belongs to another month.
    ''' </summary>
    Private Sub MyButton1_MyClick(sender As Object, e As System.EventArgs) Handles MyButton1._MyClick

        Dim pBtn As MyButton = CType(sender, MyButton)

        Dim ix As Integer = fc.ToInt(Mid(pBtn.Name, Len(mPicDateName) + 1), False)
        Dim clickDay As Integer = fc.ToInt(pBtn._My文字列, False)
        Dim clickMonth As Integer = Month(_Myデフォルト年月)

        ' Cells 1 to 7 showing a day above 7 are from the previous month, and cells 29 and later
        ' showing a day of 14 or less are from the next month. For example, cell 3 showing 30
        ' gives the previous month; DateSerial turns month 0 or 13 into the adjacent year.
        If (ix <= 7 And 7 < clickDay) Then
            clickMonth = clickMonth - 1
        ElseIf (29 <= ix And clickDay <= 14) Then
            clickMonth = clickMonth + 1
        End If

        Dim clickDate As Date = DateSerial(Year(_Myデフォルト年月), clickMonth, fc.ToInt(pBtn._My文字列, False))

        ' In single-select mode the list is rebuilt when the clicked day was not already
        ' flagged or its button is now selected. Passing it through the setter repaints every day button.
        If (_MyIs日付複数選択可 = False) Then
            If (mDayList(clickDay) = False OrElse pBtn._MyIs選択状態) Then
                For i As Integer = 1 To 31
                    If (clickDay <> i) Then
                        mDayList(i) = False
                    End If
                Next
                mDayList(clickDay) = True
                _My選択日リスト = mDayList
            End If
        End If

        ' The getter re-reads each cell's selected state into mDayList, so the event carries the
        ' buttons' states, not only the flags set just above.
        RaiseEvent _MyClick(Me, clickDate, _My選択日リスト)

        ' A date in another month switches the grid to that month and selects the day through the
        ' setters. Within the same month only mDefaultDay is stored, with no rebuild or repaint.
        If (mCalendar.西暦YM_Int(clickDate) <> mCalendar.西暦YM_Int(_Myデフォルト年月)) Then

            _Myデフォルト年月 = mCalendar.月初(clickDate)
            _Myデフォルト日付 = mCalendar.日付D_Int(clickDate)

        Else
            mDefaultDay = mCalendar.日付D_Int(clickDate)
        End If

    End Sub

    Private Sub MyButton1_MyAfterPaint(sender As MyButton _
                                        , GDIGraphics As System.Drawing.Graphics _
                                        , ByVal Status As FCLib.en.ボタン_表示状態 _
                                        , g3dList As Microsoft.VisualBasic.Collection) _
                                    Handles MyButton1._MyPainted
        ' Runs only when the cell supplied a non-empty g3dList; the date and the extra text depend
        ' on the cell's Name, not on the list.
        If (Not g3dList Is Nothing) Then
            If (g3dList.Count > 0) Then

                Dim g3dd1 As g3D_Data = CType(g3dList.Item(1), g3D_Data)
                ' The first entry's text holds the cell's day number, and the date is built from
                ' the cell number counted from the display start date.
                Dim d1 As DateTime = DateAdd(DateInterval.Day, fc.ToInt(Mid(sender.Name, Len(mPicDateName) + 1), False) - 1, _My表示開始年月日)
                RaiseEvent _MyPainted(sender, GDIGraphics, Status, d1)
                If (_MyIsExtraデータ表示) Then
                    ' The offset equals the cell number minus 1, and the extra arrays are read at
                    ' offset + 1, the same slot that _MyExtra表示データ設定 writes.
                    Dim ix As Integer = DateDiff(DateInterval.Day, _My表示開始年月日, d1)
                    If (0 <= ix AndAlso ix < mExtra表示データ.Length) Then

                        mGraphic.draw文字列(GDIGraphics, 0, 0, mExtra表示データ(ix + 1), mExtra表示データ色(ix + 1), mExtra表示データフォント名(ix + 1), mExtra表示データフォントサイズ(ix + 1), False)

                    End If
                End If


            End If
        End If

    End Sub

    ''' <summary>
    ''' Forwarded so that a handler of this control can change the ByRef list before the cell
    ''' paints.
    ''' </summary>
    Private Sub MyButton1_MyPaint直前のリスト(sender As MyButton, Status As en.ボタン_表示状態, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles MyButton1._MyPaint直前のリスト
        RaiseEvent _MyPaint直前のリスト(sender, Status, g3dList)
    End Sub

    Private Sub MyButton1_MyBeforePaint(sender As MyButton, GDIGraphics As System.Drawing.Graphics, Status As en.ボタン_表示状態, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles MyButton1._MyPainting
        RaiseEvent _MyPainting(sender, GDIGraphics, Status, IsNoDisp, g3dList)
    End Sub

    Private Sub CloseButton_MyClick(sender As Object, e As EventArgs) Handles CloseButton._MyClick
        Dim pBtn As MyButton = CType(sender, MyButton)
        RaiseEvent MyClose(pBtn)

    End Sub

    ''' <summary>
    ''' Indexed 1 to 31 by day of the month, and element 0 is not touched by the loops. This same
    ''' array is returned by _My選択日リスト and passed out in _MyClick.
    ''' </summary>
    Private mDayList(31) As Boolean

    ''' <summary>
    ''' The getter rebuilds the flags from the cells of the displayed month, so days without a cell
    ''' read False. It returns the field array itself, so a caller holding it sees later rebuilds.
    ''' </summary>
    Property _My選択日リスト() As Boolean()
        Get
            For i As Integer = 1 To 31
                mDayList(i) = False : Next
            For i As Integer = 1 To 31
                If (mDayButtonList(i) Is Nothing) Then
                Else
                    mDayList(i) = mDayButtonList(i)._MyIs選択状態
                End If
            Next
            Return mDayList
        End Get

        Set(value As Boolean())
            ' value must have elements up to index 31. Each selected cell also gets its disabled
            ' face set to the selected face (otherwise the normal face) and is repainted at once.
            For i As Integer = 1 To 31
                If (mDayButtonList(i) Is Nothing) Then
                Else
                    With mDayButtonList(i)
                        ._MyIs選択状態 = value(i)
                        If (._MyIs選択状態) Then
                            ._My無効_表面色 = ._My選択中_表面色
                        Else
                            ._My無効_表面色 = ._My通常_表面色
                        End If
                        .Refresh()
                    End With
                End If
            Next
        End Set

    End Property

    ''' <summary>
    ''' Applies both the fixed-month flag and the two show flags; the _MyIs月固定 setter alone ignores
    ''' the show flags.
    ''' </summary>
    Private Sub MyCalendar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PrevMonth.Visible = If(_MyIs月固定, False, If(Me.mIs前月_前年ボタン表示, True, False))
        PrevYear.Visible = If(_MyIs月固定, False, If(Me.mIs前月_前年ボタン表示, True, False))
        NextMonth.Visible = If(_MyIs月固定, False, If(Me.mIs次月_翌年ボタン表示, True, False))
        NextYear.Visible = If(_MyIs月固定, False, If(Me.mIs次月_翌年ボタン表示, True, False))
    End Sub
End Class
