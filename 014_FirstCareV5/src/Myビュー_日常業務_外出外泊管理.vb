''' <summary>
''' A Windows Forms user control that draws one month as a grid, with one row per bed and one column
''' per day. It shows each bed's reservation bars and each resident's outing, overnight,
''' hospital-visit or visitor boxes inside those bars, and it has floor, room and bed heading
''' columns on the left and a day-number strip on top. The caller sets Items, which is sorted and
''' then filtered into 表示用_Items using the 絞込み fields, and sets Items_外出外泊. All paint handlers read
''' 表示用_Items starting at row VScrollBar1.Value. Mouse handlers turn pixels into a row and day using
''' mDayHeight and mDayWidth, and they keep the hover and selection state that the paint handlers
''' use for highlighting. They also raise the click and double-click events declared below.
''' </summary>
Public Class Myビュー_日常業務_外出外泊管理
    ''' <summary>
    ''' Raised when an empty grid cell is double-clicked. 行idx is an index into Items, the
    ''' unfiltered sorted list, not into 表示用_Items, and 日付 is the 1-based day of the month of 対象日.
    ''' </summary>
    Public Event _Myビュー背景DoubleClick(ByVal 行idx As Integer, ByVal 日付 As Integer)
    ''' <summary>
    ''' Raised when the grid is double-clicked while a reservation is selected. The selection is
    ''' made by the MouseDown that comes before the double-click.
    ''' </summary>
    Public Event _My予約情報DoubleClick(ByVal sender As Myビュー_日常業務_外出外泊管理, ByVal Selected予約スケジュール As FirstCareV5.cデータ_予約情報)
    ''' <summary>
    ''' Raised from MouseDown when the pointer is over an outing box. Outing boxes take priority
    ''' over reservation bars.
    ''' </summary>
    Public Event _My外出外泊Click(ByVal sender As Myビュー_日常業務_外出外泊管理, ByVal Selected外出外泊スケジュール As FirstCareV5.cデータ_外出外泊)
    ''' <summary>
    ''' Raised on a double-click over an outing box, after that box has been marked as the only one
    ''' with a selection frame.
    ''' </summary>
    Public Event _My外出外泊DoubleClick(ByVal sender As Myビュー_日常業務_外出外泊管理, ByVal Selected外出外泊スケジュール As FirstCareV5.cデータ_外出外泊)
    '-------------------------
    ' 型の宣言
    ' 　お部屋情報のデータを保持するクラス
    '-------------------------
    Public Class Myビュー_部屋情報_Data
        ''' <summary>
        ''' Bed key. Add部屋情報 rejects a second entry with the same コード, and the building and floor
        ''' characters are taken from fixed positions in it.
        ''' </summary>
        Public コード As String
        ''' <summary>
        ''' Third character of コード. It is the first sort key and forms the first half of the 建物情報
        ''' &amp; vbTab &amp; フロア key used by the floor filter and the floor headings.
        ''' </summary>
        Public 建物情報 As String
        ''' <summary>
        ''' Second character of コード. It is the second sort key and forms the second half of the
        ''' floor key.
        ''' </summary>
        Public フロア As String
        ''' <summary>
        ''' Groups beds into one room heading: consecutive visible rows with the same 部屋 share one
        ''' room button in the left column.
        ''' </summary>
        Public 部屋 As String
        ''' <summary>
        ''' Shown in the bed column, cut to 11 half-width characters, and shown in full in the bed
        ''' tooltip.
        ''' </summary>
        Public ベッド名称 As String
        ''' <summary>
        ''' Reservations placed on this bed. Add予約情報 and Remove予約情報 keep at most one entry per 更新キー
        ''' when entries are added through them.
        ''' </summary>
        Public 予約情報リスト As List(Of cデータ_予約情報)
        ''' <summary>
        ''' Adds a bed to ioリスト unless one with the same code is already there. For example, iコード
        ''' "A23B" gives フロア "2" and 建物情報 "3". The iフロア情報 argument is not read, and i部屋名称 becomes
        ''' ベッド名称.
        ''' </summary>
        Public Sub Add部屋情報(ByVal ioリスト As List(Of Myビュー_部屋情報_Data), ByVal iコード As String, ByVal iフロア情報 As String, ByVal i部屋 As String, ByVal i部屋名称 As String)
            For Each o部屋 As Myビュー_部屋情報_Data In ioリスト
                With o部屋
                    If .コード = iコード Then
                        Exit Sub
                    End If
                End With
            Next
            Dim n部屋 As New Myビュー_部屋情報_Data
            With n部屋
                .コード = iコード
                .建物情報 = Mid(.コード, 3, 1)
                .フロア = Mid(.コード, 2, 1)
                .部屋 = i部屋
                .ベッド名称 = i部屋名称
                .予約情報リスト = New List(Of FirstCareV5.cデータ_予約情報)

            End With
            ioリスト.Add(n部屋)
        End Sub
        ''' <summary>
        ''' Finds the bed whose コード equals the reservation's FK_部屋コード and removes the first entry
        ''' with the same 更新キー. When isAdd is set it then appends the new object, so adding works as
        ''' replace-or-insert. A reservation whose room code matches no bed is silently ignored.
        ''' </summary>
        Private Sub subProc予約情報(ByVal ioリスト As List(Of Myビュー_部屋情報_Data), ByVal i予約情報 As FirstCareV5.cデータ_予約情報, ByVal isAdd As Boolean)
            For Each o部屋 As Myビュー_部屋情報_Data In ioリスト
                With o部屋
                    If .コード = i予約情報.FK_部屋コード Then
                        Dim is追加 As Boolean = False
                        For Each c予約情報 As cデータ_予約情報 In .予約情報リスト
                            With c予約情報
                                If .更新キー = i予約情報.更新キー Then
                                    ' Removing while enumerating is acceptable here only because
                                    ' Exit For leaves the loop at once, before the enumerator
                                    ' moves on.
                                    o部屋.予約情報リスト.Remove(c予約情報)
                                    Exit For
                                End If
                            End With
                        Next

                        If isAdd Then o部屋.予約情報リスト.Add(i予約情報)
                        Exit Sub
                    End If
                End With
            Next
        End Sub
        ''' <summary>
        ''' Inserts or replaces by 更新キー. See subProc予約情報.
        ''' </summary>
        Public Sub Add予約情報(ByVal ioリスト As List(Of Myビュー_部屋情報_Data), ByVal i予約情報 As FirstCareV5.cデータ_予約情報)
            subProc予約情報(ioリスト, i予約情報, True)
        End Sub
        ''' <summary>
        ''' Removes by 更新キー. If no bed matches, nothing happens.
        ''' </summary>
        Public Sub Remove予約情報(ByVal ioリスト As List(Of Myビュー_部屋情報_Data), ByVal i予約情報 As FirstCareV5.cデータ_予約情報)
            subProc予約情報(ioリスト, i予約情報, False)
        End Sub
        ''' <summary>
        ''' Searches every bed in ioリスト, in list order, and returns the first reservation with this
        ''' 更新キー. An empty key returns Nothing without searching.
        ''' </summary>
        Public Function Get予約情報(ByVal ioリスト As List(Of Myビュー_部屋情報_Data), ByVal i更新キー As String) As FirstCareV5.cデータ_予約情報
            If "" = i更新キー Then Return Nothing
            For Each o部屋 As Myビュー_部屋情報_Data In ioリスト
                With o部屋
                    For Each c予約情報 As cデータ_予約情報 In .予約情報リスト
                        With c予約情報
                            If .更新キー = i更新キー Then
                                Return c予約情報
                            End If
                        End With
                    Next
                End With
            Next
            Return Nothing
        End Function
        ''' <summary>
        ''' Returns the first reservation on bed iコード whose 開始日..終了日 covers i対象日, inclusive at both
        ''' ends. On a handover day where one stay ends and another starts, whichever comes first in
        ''' 予約情報リスト wins. An empty code returns Nothing.
        ''' </summary>
        Public Function Get予約情報(ByVal ioリスト As List(Of Myビュー_部屋情報_Data), ByVal iコード As String, ByVal i対象日 As Date) As FirstCareV5.cデータ_予約情報
            If "" = iコード Then Return Nothing
            For Each o部屋 As Myビュー_部屋情報_Data In ioリスト
                With o部屋
                    If .コード = iコード Then
                        For Each c予約情報 As cデータ_予約情報 In .予約情報リスト
                            With c予約情報
                                If .開始日 <= i対象日 AndAlso
                                    i対象日 <= .終了日 Then
                                    Return c予約情報
                                End If
                            End With
                        Next
                    End If
                End With
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' True when the bed has any reservation covering that date, using the inclusive range test
        ''' of Get予約情報.
        ''' </summary>
        Public Function Is予約済み(ByVal ioリスト As List(Of Myビュー_部屋情報_Data), ByVal iコード As String, ByVal i対象日 As Date) As Boolean
            Return Get予約情報(ioリスト, iコード, i対象日) IsNot Nothing
        End Function
        ''' <summary>
        ''' Counts free beds for two look-ahead windows from i対象日. A bed counts only if no day n
        ''' with n below the window length has a reservation. With the defaults, that is days 0..89
        ''' for 介護施設 and days 0..5 for ショート. The two out counters are reset to 0 first.
        ''' </summary>
        Public Sub Getベッド空き状況(ByVal ioリスト As List(Of Myビュー_部屋情報_Data), ByVal i対象日 As Date,
                              ByRef o介護施設_空きベッド数 As Integer, ByRef oショート_空きベッド数 As Integer,
                              Optional ByVal i介護施設_空き日数 As Integer = 90, Optional ByVal iショート_空き日数 As Integer = 6)

            o介護施設_空きベッド数 = 0
            oショート_空きベッド数 = 0
            For Each o部屋情報 As Myビュー_部屋情報_Data In ioリスト
                With o部屋情報
                    Dim is空き介護施設 As Boolean = True
                    Dim isショート空き As Boolean = True

                    ' A single loop to the longer window serves both counters. Each day's lookup
                    ' result is applied to whichever windows still include that offset.
                    For n日数 As Integer = 0 To Math.Max(i介護施設_空き日数, iショート_空き日数)
                        Dim n対象日 As Date = DateAdd(DateInterval.Day, n日数, i対象日)
                        ' Searches the whole ioリスト by this bed's code, so the lookup cost grows
                        ' with the list size for every day checked.
                        Dim c予約情報 As cデータ_予約情報 = .Get予約情報(ioリスト, .コード, n対象日)
                        If n日数 < i介護施設_空き日数 Then
                            If c予約情報 IsNot Nothing Then
                                is空き介護施設 = False
                            End If
                        End If
                        If n日数 < iショート_空き日数 Then
                            If c予約情報 IsNot Nothing Then
                                isショート空き = False
                            End If
                        End If
                    Next
                    If is空き介護施設 Then
                        o介護施設_空きベッド数 += 1
                    End If
                    If isショート空き Then
                        oショート_空きベッド数 += 1
                    End If
                End With
            Next
        End Sub
        ''' <summary>
        ''' Builds combo entries for the floor filter. Each text part is the building name from
        ''' Get建物名称 plus "&lt;floor&gt;階". Each value part is 建物情報 &amp; vbTab &amp; フロア, the same
        ''' form that 絞込み_フロア情報 is compared against in 表示用_Items.
        ''' </summary>
        Public Shared Function Makeフロア情報リスト(ByVal ioリスト As List(Of Myビュー_部屋情報_Data)) As List(Of FCLib.cComboData)
            Dim rtn As New List(Of FCLib.cComboData)

            Dim sql As New FCLib.cSqlString

            For Each o部屋情報 As Myビュー_部屋情報_Data In ioリスト
                With o部屋情報
                    ' Text and value are joined with vbCr so that each string can be split back
                    ' into the two cFCLib.cComboData arguments in the loop below.
                    sql.Add(c登録_NewType_部屋情報画面.Get建物名称(.建物情報) & " " & .フロア & "階" & vbCr &
                            .建物情報 & vbTab & .フロア, True, "", ",", "")
                End With
            Next
            For Each s As String In sql.List
                Dim ss() As String = Split(s, vbCr)
                rtn.Add(New FCLib.cComboData(ss(0), ss(1)))
            Next

            Return rtn
        End Function
        ''' <summary>
        ''' Returns this bed's reservations that touch the month containing i対象月_n日. A reservation
        ''' qualifies if it starts in the month, ends in the month, or starts before the first day
        ''' and ends on or after it. For example, a stay from 20 January to 5 March is included for
        ''' February by the third test.
        ''' </summary>
        Public Function Make日付情報List(ByVal i対象月_n日 As Date) As List(Of cデータ_予約情報)
            Dim rtn As New List(Of cデータ_予約情報)
            Dim dt月初 As Date = FCLib.fc.d日付関係.月初(i対象月_n日)
            Dim dt月末 As Date = FCLib.fc.d日付関係.月末(dt月初)

            For Each c予約情報 As cデータ_予約情報 In 予約情報リスト
                With c予約情報
                    If (dt月初 <= .開始日 AndAlso .開始日 <= dt月末) OrElse
                    (dt月初 <= .終了日 AndAlso .終了日 <= dt月末) OrElse
                    (.開始日 <= dt月初 AndAlso dt月初 <= .終了日) Then
                        rtn.Add(c予約情報)
                    End If
                End With
            Next
            Return rtn
        End Function
    End Class
    '-------------------------
    ' 画面のプロパティ
    '-------------------------
    Private Class sort部屋情報Data
        Implements IComparer(Of Myビュー_部屋情報_Data)
        ' xがyより大きい場合は 1、xとyが等しい場合は 0、xがyより小さい場合は -1 を返すルールで比較メソッドを作っています
        Public Function Compare(ByVal x As Myビュー_部屋情報_Data, ByVal y As Myビュー_部屋情報_Data) As Integer Implements IComparer(Of Myビュー_部屋情報_Data).Compare
            ' Nothing sorts before any real entry, and two Nothing entries are equal.
            If x Is Nothing AndAlso y Is Nothing Then Return 0
            If x Is Nothing AndAlso y IsNot Nothing Then Return -1
            If x IsNot Nothing AndAlso y Is Nothing Then Return 1
            ' The keys are compared as strings in the order building, floor, room, code, so "10"
            ' sorts before "9". Room numbers of different lengths therefore do not sort
            ' numerically.
            If x.建物情報 < y.建物情報 Then Return -1
            If x.建物情報 > y.建物情報 Then Return 1
            If x.フロア < y.フロア Then Return -1
            If x.フロア > y.フロア Then Return 1
            If x.部屋 < y.部屋 Then Return -1
            If x.部屋 > y.部屋 Then Return 1
            If x.コード < y.コード Then Return -1
            If x.コード > y.コード Then Return 1

            Return 0
        End Function
    End Class
    ''' <summary>
    ''' In design mode the getter returns Nothing. Otherwise it creates an empty list on first read,
    ''' so callers never get Nothing at run time.
    ''' </summary>
    Public Property Items As List(Of Myビュー_部屋情報_Data)
        Get
            If FCLib.fc._Isデザインモード() Then Return Nothing
            If mItems Is Nothing Then mItems = New List(Of Myビュー_部屋情報_Data)
            Return mItems
        End Get
        Set(value As List(Of Myビュー_部屋情報_Data))
            If FCLib.fc._Isデザインモード() Then
                Exit Property
            End If
            If mItems Is Nothing Then mItems = New List(Of Myビュー_部屋情報_Data)
            ' A Nothing assignment leaves the current rows and selection unchanged.
            If value Is Nothing Then
                Exit Property
            End If
            ' The old selection is cleared because the selected objects may not belong to the new
            ' list.
            Me.Click利用者 = ""
            Me.Clickスケジュール = Nothing

            ' The scroll bar is reset only when the row count changes. With 15 visible rows, 20
            ' beds give Maximum 19 and the bar is enabled, while 10 beds give Maximum 9, which is
            ' below LargeChange 15, so the bar is disabled.
            If value.Count <> mItems.Count Then
                mItems = New List(Of Myビュー_部屋情報_Data)
                With VScrollBar1
                    .Value = 0
                    .LargeChange = m表示部屋数
                    .Maximum = Math.Max(.Minimum, value.Count - 1)
                    .Enabled = (.LargeChange <= .Maximum)
                End With
            End If
            mItems = value
            ' Sorts the caller's own list in place, because mItems now refers to the same object.
            ' The filter below then runs over the sorted order.
            mItems.Sort(New sort部屋情報Data)


            表示用_Items = mItems
        End Set
    End Property
    ''' <summary>
    ''' The filtered rows that every paint and mouse handler indexes with VScrollBar1.Value plus the
    ''' row offset. The setter rebuilds the list from the 絞込み fields, and the getter returns Nothing
    ''' in design mode.
    ''' </summary>
    Public Property 表示用_Items As List(Of Myビュー_部屋情報_Data)
        Get
            If FCLib.fc._Isデザインモード() Then Return Nothing
            Return m表示用_Items
        End Get
        Set(value As List(Of Myビュー_部屋情報_Data))
            ' Nothing keeps the previous filtered list.
            If value Is Nothing Then Exit Property

            m表示用_Items = New List(Of Myビュー_部屋情報_Data)

            For Each o部屋情報 As Myビュー_部屋情報_Data In value

                ' Fast path: when no filter is set, every bed passes through unchanged.
                If "" = 絞込み_フロア情報 AndAlso
                      0 = 絞込み_期間 AndAlso
                      0 = 絞込み_性別 AndAlso
                      0 = 絞込み_よみ Then
                    m表示用_Items.Add(o部屋情報)
                    Continue For
                End If

                ' Reading filter: keeps the bed if any of its reservations belongs to a resident
                ' whose YomiIndex equals 絞込み_よみ. It looks at all reservations, not only those on
                ' 対象日.
                If 0 < 絞込み_よみ Then
                    Dim yomi As String = ""
                    Dim is該当するもの As Boolean = False
                    For Each c予約情報 As cデータ_予約情報 In o部屋情報.予約情報リスト
                        Dim c利用者 As cCashRiyosya = mCashManager.Get利用者情報(c予約情報.FK_利用者)
                        If c利用者.YomiIndex = 絞込み_よみ Then
                            is該当するもの = True
                            Exit For
                        End If
                    Next
                    If is該当するもの = False Then Continue For
                End If
                ' Floor filter: the key must match exactly in the 建物情報 & vbTab & フロア form produced
                ' by Makeフロア情報リスト.
                If "" <> 絞込み_フロア情報 Then
                    If o部屋情報.建物情報 & vbTab & o部屋情報.フロア <> 絞込み_フロア情報 Then
                        Continue For
                    End If
                End If

                Dim is追加 As Boolean = False
                ' Vacancy filter: keeps the bed only if it has no reservation on any of 絞込み_期間
                ' consecutive days starting at 対象日. For example, 期間 3 with 対象日 on the 10th checks
                ' the 10th, 11th and 12th.
                If 0 < 絞込み_期間 Then
                    is追加 = True
                    For n日数 As Integer = 0 To 絞込み_期間 - 1
                        Dim d対象日 As Date = DateAdd(DateInterval.Day, n日数, 対象日)
                        ' The bed is wrapped in a one-element list because Get予約情報 searches a list
                        ' by code.
                        Dim ly As New List(Of Myビュー_部屋情報_Data)
                        ly.Add(o部屋情報)
                        Dim c予約情報 As cデータ_予約情報 = o部屋情報.Get予約情報(ly, o部屋情報.コード, d対象日)
                        If c予約情報 IsNot Nothing Then
                            is追加 = False
                            Exit For
                        End If
                    Next
                    If is追加 = False Then Continue For
                End If

                is追加 = False
                ' Gender filter: every bed in the same building, floor and room, including this
                ' one, must be occupied on 対象日 by a reservation whose en性別 equals 絞込み_性別. One
                ' empty or other-gender bed excludes every bed of that room.
                If 0 <> 絞込み_性別 Then
                    Dim n対象日 As Integer = FCLib.fc.d日付関係.日付D_Int(対象日)
                    is追加 = True
                    ' The scan runs over the full unfiltered input, so sibling beds count even if
                    ' an earlier filter step dropped them.
                    For Each o部屋 In CType(value, List(Of Myビュー_部屋情報_Data))
                        If o部屋情報.建物情報 = o部屋.建物情報 AndAlso
                        o部屋情報.フロア = o部屋.フロア AndAlso
                        o部屋情報.部屋 = o部屋.部屋 Then
                            Dim ly As New List(Of Myビュー_部屋情報_Data)
                            ly.Add(o部屋)
                            Dim c予約情報 As cデータ_予約情報 = ly(0).Get予約情報(ly, ly(0).コード, 対象日)
                            If c予約情報 IsNot Nothing AndAlso c予約情報.en性別 <> 絞込み_性別 Then
                                is追加 = False
                                Exit For
                            End If
                            If c予約情報 Is Nothing Then
                                is追加 = False
                                Exit For
                            End If
                        End If
                    Next
                    If is追加 = False Then Continue For
                End If
                m表示用_Items.Add(o部屋情報)
            Next
        End Set
    End Property
    ''' <summary>
    ''' Rebuilds the filtered rows from Items using the current 絞込み fields, then repaints the day
    ''' strip, headings and grid. Call it after changing any filter field, because the fields do not
    ''' trigger filtering themselves.
    ''' </summary>
    Public Sub Refresh()
        Me.表示用_Items = Me.Items
        picゲージ.Refresh()
        pic見出し1.Refresh()
        picスケジュール1.Refresh()
    End Sub
    Public Property 対象日 As Date
        Get
            Return mi対象日
        End Get
        Set(value As Date)
            ' Stored by way of the 西暦YMD string, and the time-axis marker is then repositioned for
            ' the current day. Set時間軸 hides the marker unless this month is the current month.
            mi対象日 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(value))
            Me.Set時間軸(FCLib.fc.d日付関係.当日(False))
        End Set
    End Property
    Public ReadOnly Property _Myビュー開始時間() As Integer
        Get
            Return mビュー_開始時間
        End Get
    End Property
    Public Property Clickスケジュール() As FirstCareV5.cデータ_予約情報
        Get
            Return mSelectedスケジュール
        End Get
        Set(ByVal Value As FirstCareV5.cデータ_予約情報)
            mSelectedスケジュール = Value
        End Set
    End Property
    Public Property Click利用者() As String
        Get
            Return mSelected利用者
        End Get
        Set(ByVal Value As String)
            mSelected利用者 = Value
        End Set
    End Property
    ''' <summary>
    ''' Expected in the 建物情報 &amp; vbTab &amp; フロア form. An empty string turns the floor filter off.
    ''' </summary>
    Public 絞込み_フロア情報 As String = ""
    ''' <summary>
    ''' Number of consecutive free days required, counted from 対象日. Zero turns the vacancy filter
    ''' off.
    ''' </summary>
    Public 絞込み_期間 As Integer = 0
    ''' <summary>
    ''' Zero turns the gender filter off. Any other value requires every bed of a room to be
    ''' occupied by that gender on 対象日.
    ''' </summary>
    Public 絞込み_性別 As FCLib.en.部屋情報_性別 = 0
    ''' <summary>
    ''' Compared with the resident's YomiIndex. Zero turns the reading filter off.
    ''' </summary>
    Public 絞込み_よみ As Integer = 0

    ''' <summary>
    ''' Nothing is replaced by an empty list. The displayed outing list then refers to the same list
    ''' object as the full list.
    ''' </summary>
    Public Property Items_外出外泊 As List(Of FirstCareV5.cデータ_外出外泊)
        Get
            Return Me.mItems_外出外泊
        End Get
        Set(ByVal Value As List(Of FirstCareV5.cデータ_外出外泊))
            If Value Is Nothing Then
                Me.mItems_外出外泊 = New List(Of FirstCareV5.cデータ_外出外泊)
                Me.m表示用Items_外出外泊 = Me.mItems_外出外泊
            Else
                Me.mItems_外出外泊 = Value
                Me.m表示用Items_外出外泊 = Me.mItems_外出外泊

            End If
        End Set
    End Property
    Public Property 表示用Items_外出外泊 As List(Of FirstCareV5.cデータ_外出外泊)
        Get
            Return Me.m表示用Items_外出外泊
        End Get
        Set(ByVal Value As List(Of FirstCareV5.cデータ_外出外泊))
            Me.m表示用Items_外出外泊 = Value
        End Set
    End Property
    Public Property Click外出外泊() As FirstCareV5.cデータ_外出外泊
        Get
            Return mSelected外出外泊
        End Get
        Set(ByVal Value As FirstCareV5.cデータ_外出外泊)
            Me.mSelected外出外泊 = Value
        End Set
    End Property
    Public ReadOnly Property _MyEvent日付() As Integer
        Get
            Return mEvent日付
        End Get
    End Property
    Public ReadOnly Property Colorフロア文字色() As System.Drawing.Color
        Get
            If FCLib.fc._Isデザインモード() Then Return System.Drawing.Color.White
            Return System.Drawing.Color.Black
        End Get
    End Property
    Public ReadOnly Property Colorフロア表面色() As System.Drawing.Color
        Get
            If FCLib.fc._Isデザインモード() Then Return System.Drawing.Color.White
            Return System.Drawing.Color.FromArgb(&HE6, &HE6, &HE6)
        End Get
    End Property
    Public ReadOnly Property Colorフロア明影色() As System.Drawing.Color
        Get
            If FCLib.fc._Isデザインモード() Then Return System.Drawing.Color.White
            Return System.Drawing.Color.FromArgb(&HFF, &HFF, &HFF)
        End Get
    End Property
    Public ReadOnly Property Colorフロア暗影色() As System.Drawing.Color
        Get
            If FCLib.fc._Isデザインモード() Then Return System.Drawing.Color.White
            Return System.Drawing.Color.FromArgb(&H99, &H99, &H99)
        End Get
    End Property
    ''' <summary>
    ''' Default property, so the control can be indexed by a gender value. It returns black in every
    ''' case except design mode.
    ''' </summary>
    Default Public ReadOnly Property Color部屋文字色(ByVal 性別 As FCLib.en.部屋情報_性別) As System.Drawing.Color
        Get
            If FCLib.fc._Isデザインモード() Then Return System.Drawing.Color.White
            Return System.Drawing.Color.Black
        End Get
    End Property
    ''' <summary>
    ''' Reads "部屋表面色_&lt;enum name&gt;" from section V4空床管理 of color.ini, for example the key
    ''' 部屋表面色_女性, and uses the built-in RGB text when the entry is empty. The same lookup is done
    ''' again on every paint.
    ''' </summary>
    Public ReadOnly Property Color部屋表面色(ByVal 性別 As FCLib.en.部屋情報_性別) As System.Drawing.Color
        Get
            If FCLib.fc._Isデザインモード() Then Return System.Drawing.Color.White
            Dim s性別 As String = FCLib.PropIni.GetString("V4空床管理", "部屋表面色_" & 性別.ToString(), "color.ini")
            If "" = s性別 Then s性別 = "164,203,247"
            Return FCLib.PropIni.ToRGB(s性別, 255)
        End Get
    End Property
    Public ReadOnly Property Color部屋明影色(ByVal 性別 As FCLib.en.部屋情報_性別) As System.Drawing.Color
        Get
            If FCLib.fc._Isデザインモード() Then Return System.Drawing.Color.White
            Dim s性別 As String = FCLib.PropIni.GetString("V4空床管理", "部屋明影色_" & 性別.ToString(), "color.ini")
            If "" = s性別 Then s性別 = "205,253,255"
            Return FCLib.PropIni.ToRGB(s性別, 255)
        End Get
    End Property
    Public ReadOnly Property Color部屋暗影色(ByVal 性別 As FCLib.en.部屋情報_性別) As System.Drawing.Color
        Get
            If FCLib.fc._Isデザインモード() Then Return System.Drawing.Color.White
            Dim s性別 As String = FCLib.PropIni.GetString("V4空床管理", "部屋暗影色_" & 性別.ToString(), "color.ini")
            If "" = s性別 Then s性別 = "123,152,185"
            Return FCLib.PropIni.ToRGB(s性別, 255)
        End Get
    End Property
    Public ReadOnly Property Colorベッド文字色() As System.Drawing.Color
        Get
            If FCLib.fc._Isデザインモード() Then Return System.Drawing.Color.White
            Return System.Drawing.Color.Black
        End Get
    End Property
    ''' <summary>
    ''' Bed buttons reuse the floor colours. The bed row that is being hovered overrides only the
    ''' surface colour, in the paint handler.
    ''' </summary>
    Public ReadOnly Property Colorベッド表面色() As System.Drawing.Color
        Get
            If FCLib.fc._Isデザインモード() Then Return System.Drawing.Color.White
            Return Colorフロア表面色
        End Get
    End Property
    Public ReadOnly Property Colorベッド明影色() As System.Drawing.Color
        Get
            If FCLib.fc._Isデザインモード() Then Return System.Drawing.Color.White
            Return Colorフロア明影色
        End Get
    End Property
    Public ReadOnly Property Colorベッド暗影色() As System.Drawing.Color
        Get
            If FCLib.fc._Isデザインモード() Then Return System.Drawing.Color.White
            Return Colorフロア暗影色
        End Get
    End Property
    Public Function Colorスケジュール文字色(ByVal is予約確定 As Boolean, ByVal 性別 As FCLib.en.部屋情報_性別) As System.Drawing.Color
        Return System.Drawing.Color.Black
    End Function
    ''' <summary>
    ''' The key prefix is "スケジュール" for confirmed reservations and "予約中" otherwise. For example, an
    ''' unconfirmed reservation with gender 女性 reads 予約中表面色_女性.
    ''' </summary>
    Public Function Colorスケジュール表面色(ByVal is予約確定 As Boolean, ByVal 性別 As FCLib.en.部屋情報_性別) As System.Drawing.Color
        Dim s値 As String
        Dim スケジュールタイプ As String = "スケジュール"
        If is予約確定 = False Then スケジュールタイプ = "予約中"
        s値 = FCLib.PropIni.GetString("V4空床管理", スケジュールタイプ & "表面色_" & 性別.ToString(), "color.ini")
        If "" = s値 Then s値 = "164,203,247"
        Return FCLib.PropIni.ToRGB(s値, 255)
    End Function
    Public Function Colorスケジュール明影色(ByVal is予約確定 As Boolean, ByVal 性別 As FCLib.en.部屋情報_性別) As System.Drawing.Color
        Dim s値 As String
        Dim スケジュールタイプ As String = "スケジュール"
        If is予約確定 = False Then スケジュールタイプ = "予約中"
        s値 = FCLib.PropIni.GetString("V4空床管理", スケジュールタイプ & "明影色_" & 性別.ToString(), "color.ini")
        If "" = s値 Then s値 = "205,253,255"
        Return FCLib.PropIni.ToRGB(s値, 255)
    End Function
    Public Function Colorスケジュール暗影色(ByVal is予約確定 As Boolean, ByVal 性別 As FCLib.en.部屋情報_性別) As System.Drawing.Color
        Dim s値 As String
        Dim スケジュールタイプ As String = "スケジュール"
        If is予約確定 = False Then スケジュールタイプ = "予約中"
        s値 = FCLib.PropIni.GetString("V4空床管理", スケジュールタイプ & "暗影色_" & 性別.ToString(), "color.ini")
        If "" = s値 Then s値 = "123,152,185"
        Return FCLib.PropIni.ToRGB(s値, 255)
    End Function
#Region "メンバー変数定義"
    ''' <summary>
    ''' Full sorted bed list. It is the same object as the list last given to Items.
    ''' </summary>
    Dim mItems As List(Of Myビュー_部屋情報_Data)
    ''' <summary>
    ''' Filtered rows that are painted and hit-tested. It is rebuilt by the 表示用_Items setter.
    ''' </summary>
    Dim m表示用_Items As List(Of Myビュー_部屋情報_Data)
    Dim mi対象日 As Date
    Dim mビュー_開始時間 As Integer = 0
    ''' <summary>
    ''' Pixel width of one day column. It is 21 after the constructor, and the header, grid and hit
    ''' tests all assume this value.
    ''' </summary>
    Dim mDayWidth As Integer = 0
    ''' <summary>
    ''' Pixel height of one bed row. Mouse Y divided by this value and truncated gives the visible
    ''' row offset.
    ''' </summary>
    Dim mDayHeight As Integer = 17
    ''' <summary>
    ''' Number of visible rows. It sets the control height and serves as the LargeChange of the
    ''' scroll bar.
    ''' </summary>
    Dim m表示部屋数 As Integer = 15
    Dim m1日当りのドット数 As Double
    Dim m見出し_フロアWidth As Integer = 50
    ''' <summary>
    ''' Starts at 80, but the room-heading paint sets it to 120. Until the first paint, the bed
    ''' tooltip threshold is therefore 130 px rather than 170 px.
    ''' </summary>
    Dim m見出し_部屋Width As Integer = 80
    Dim mSelectedスケジュール As FirstCareV5.cデータ_予約情報
    Dim mSelected利用者 As String
    Dim mItems_外出外泊 As List(Of FirstCareV5.cデータ_外出外泊)
    Dim m表示用Items_外出外泊 As List(Of FirstCareV5.cデータ_外出外泊)
    Dim mSelected外出外泊 As FirstCareV5.cデータ_外出外泊
    ''' <summary>
    ''' 1-based day column under the pointer, or 0 when the pointer is outside the grid. It drives
    ''' the day-strip highlight and the empty-cell double-click.
    ''' </summary>
    Dim mEvent日付 As Integer = 0
    ''' <summary>
    ''' Index in 表示用_Items of the row under the pointer, or -1. It drives the bed-heading highlight.
    ''' </summary>
    Dim mEvent行Idx As Integer = -1
    ''' <summary>
    ''' Last pointer position for which a tooltip was shown. Repeated MouseMove events at the same
    ''' point do not show the tooltip again.
    ''' </summary>
    Dim m部屋ToolTipX As Integer = 0
    Dim m部屋ToolTipY As Integer = 0
    Dim mスケジュールToolTipX As Integer = 0
    Dim mスケジュールToolTipY As Integer = 0
#End Region

    Public Sub New()
        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        Me.InitializeComponent()
        ' Width is 21 px per day, and 21 / 24 = 0.875 px per hour in the hourly positioning.
        m1日当りのドット数 = 21
        mDayWidth = CType(m1日当りのドット数, Integer)
        Dim W As Integer
        Dim H As Integer
        Dim 見出し用Width As Integer = 245
        ' Width is 31 day columns, so 21 × 31 = 651 px, plus 245 px of headings plus the scroll
        ' bar, so the longest month fits.
        W = mDayWidth * 31 + 見出し用Width + VScrollBar1.Width
        With picゲージ
            .Left = 0
            .Width = W
            .Top = 0
            .Height = 38
            .BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        End With

        ' Height is 17 × 15 = 255 px of rows plus the 38 px day strip, which is 293 px.
        H = mDayHeight * m表示部屋数 + picゲージ.Height
        Me.Width = W
        Me.Height = H
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))

        With Panel1
            .Left = 0
            .Width = W
            .Top = picゲージ.Height
            .Height = H - .Top
            .BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        End With
        With pic見出し1
            .Left = 0
            .Top = 0
            .Height = Panel1.Height
            .Width = 見出し用Width
            .BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        End With
        With picスケジュール1
            .Left = pic見出し1.Width
            .Top = pic見出し1.Top
            .Width = W - .Left - VScrollBar1.Width
            .Height = pic見出し1.Height
        End With
        With VScrollBar1
            .Left = Panel1.Width - VScrollBar1.Width
            .Top = pic見出し1.Top
            .Height = picスケジュール1.Height
            .Value = 0
            .Minimum = 0
            ' Temporary value of 7. The Items setter replaces it with m表示部屋数 as soon as a list
            ' with a different count arrives.
            .LargeChange = Fix(m表示部屋数 / 2)
            .SmallChange = 1
            .Enabled = False
        End With

        ' Design mode uses the system clock. At run time the date comes from 当日.
        If FCLib.fc._Isデザインモード() Then
            Me.対象日 = Now
        Else
            Me.対象日 = FCLib.fc.d日付関係.当日(False)
        End If
    End Sub
    Private Sub Myビュー_日常業務デイ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub picゲージ_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picゲージ.Paint
        Dim ga As System.Drawing.Graphics = e.Graphics
        Dim x As Integer = 0
        Dim y_日 As Integer = 7

        ' One label per day up to the last day of the month of mi対象日, so the strip matches the
        ' month length.
        For n日 As Integer = 1 To FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(mi対象日))
            Dim n日取り As Integer = n日
            ' Text anchor: column start plus Fix((21 - 10) / 2) = 5, plus 3, which is 8 px in. The
            ' string is drawn 5 px left of this point.
            x = picスケジュール1.Left + ((n日 - 1) * mDayWidth) + Fix(((mDayWidth - 10) / 2)) + 3
            Dim col As Color = System.Drawing.Color.White
            If n日 = mEvent日付 OrElse
                n日 = FCLib.fc.d日付関係.日付D_Int(mi対象日) Then
                ' The hovered day is filled white, while 対象日, when it is not hovered, gets light
                ' grey at 240.
                If n日 <> mEvent日付 Then col = Color.FromArgb(15 * 16, 15 * 16, 15 * 16)
                Dim l As Integer = picスケジュール1.Left + ((n日 - 1) * mDayWidth)
                FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(ga, l, 4, l + mDayWidth - 1, (picゲージ.Height) - 1, col, col, 1)
            End If
            Dim s As String

            s = " " & n日取り
            col = System.Drawing.Color.Black
            ' " " & n, then its last two characters, gives a day number right-aligned to two
            ' places, for example " 5" and "12".
            FCLib.fc.gグラフィック関係.draw文字列(ga, x - 5, y_日, Mid(s, Len(s) - 2 + 1), col)
            col = System.Drawing.Color.Black
            Dim s曜日 As String = Mid(FCLib.fc.d日付関係.曜日_String(DateSerial(Year(mi対象日), Month(mi対象日), n日)), 1, 1)
            ' Saturday is drawn in blue and Sunday in dark red. The first character of the weekday
            ' string decides the colour.
            If "土" = s曜日 Then
                col = System.Drawing.Color.Blue
            ElseIf "日" = s曜日 Then
                col = System.Drawing.Color.FromArgb(&HC0, 0, 0)
            End If
            Dim n_tmpAddLeft As Integer = 0
            ' Single-digit days move the weekday 2 px right to stay centred under the narrower
            ' number.
            If n日 < 10 Then
                n_tmpAddLeft = 2
            End If
            FCLib.fc.gグラフィック関係.draw文字列(ga, x - 5 + n_tmpAddLeft, y_日 + 14, s曜日, col)
        Next
    End Sub
    Private Sub pic部屋1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ToolTip1.Hide(pic見出し1)
    End Sub
    Private Sub pic部屋1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic見出し1.MouseMove
        ' Visible row offset plus the scroll position gives the index in 表示用_Items. Rows past the
        ' list, and X positions left of the bed column, hide the tooltip.
        Dim n列 As Integer = Fix(e.Y / mDayHeight)
        Dim idx As Integer = VScrollBar1.Value + n列
        If 0 > idx OrElse
            idx >= 表示用_Items.Count OrElse
            e.X <= m見出し_フロアWidth + m見出し_部屋Width Then
            m部屋ToolTipX = 0
            ToolTip1.Hide(pic見出し1)
            Exit Sub
        End If

        pic見出し1.Focus()

        ' The tooltip is not shown again when the pointer has not moved, so it does not flicker on
        ' repeated MouseMove events.
        If e.X = m部屋ToolTipX AndAlso
            e.Y = m部屋ToolTipY Then
            Exit Sub
        End If
        m部屋ToolTipX = e.X
        m部屋ToolTipY = e.Y
        Dim message As String = ""

        With 表示用_Items(idx)
            message = .ベッド名称
        End With
        ToolTip1.Show(message, pic見出し1, e.X + 5, e.Y + 10)
    End Sub
    Private Sub pic部屋1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pic見出し1.Paint
        If FCLib.fc._Isデザインモード() Then Exit Sub
        If 表示用_Items Is Nothing Then Exit Sub

        Dim ga As System.Drawing.Graphics = e.Graphics
        Dim f As System.Drawing.Font = New System.Drawing.Font("ＭＳ ゴシック", 9, System.Drawing.FontStyle.Regular)

        '--------------------------------
        ' フロア見出し
        '--------------------------------
        Dim beforeFloor As String = vbTab
        ' W is the top pixel of the current group of rows, and H is the height gathered so far. A
        ' group is drawn when the key changes, at the last visible row, or at the end of the list.
        Dim W As Integer = 0
        Dim H As Integer = 0
        Dim e性別 As FCLib.en.部屋情報_性別 = 0
        For n列 As Integer = 0 To m表示部屋数
            Dim idx As Integer = VScrollBar1.Value + n列
            ' Starting beforeFloor with vbTab marks that there is no group yet, so row 0 never
            ' closes a group. For example, if rows 0–3 are floor 1 and rows 4–14 are floor 2, the
            ' loop draws pixels 0–67 at n列 = 4 and then starts W at 68.
            If n列 = m表示部屋数 OrElse
                表示用_Items.Count <= idx OrElse
                (vbTab <> beforeFloor AndAlso
                 beforeFloor <> 表示用_Items(idx).建物情報 & vbTab & 表示用_Items(idx).フロア) Then

                Dim 部屋 As New FCLib.g3D_Data
                部屋.Isグラデーション = False
                部屋.表面色 = Colorフロア表面色
                部屋.明影色 = Colorフロア明影色
                部屋.暗影色 = Colorフロア暗影色
                部屋.文字フォント = f
                部屋.文字色 = Colorフロア文字色
                部屋.文字表示位置 = 0
                ' beforeFloor holds 建物情報 & vbTab & フロア, and splitting it gives the building code
                ' and the floor for the label.
                Dim s() As String = Split(beforeFloor, vbTab)
                部屋.文字列 = c登録_NewType_部屋情報画面.Get建物名称(s(0)) & "" & s(1) & "階"

                FCLib.fc.gグラフィック関係.draw3Dボタン(ga, 0, Math.Max(0, W - 1), m見出し_フロアWidth + 0, W + H - 1, 部屋)
                W = n列 * mDayHeight - 0
                H = 0
            End If
            If n列 = m表示部屋数 OrElse
                表示用_Items.Count <= idx Then
                Exit For
            End If
            beforeFloor = 表示用_Items(idx).建物情報 & vbTab & 表示用_Items(idx).フロア
            H += mDayHeight
        Next
        '--------------------------------
        ' お部屋見出し
        '--------------------------------
        beforeFloor = vbTab
        W = 0
        H = 0
        e性別 = 0
        ' Same grouping as the floor pass, but keyed on 部屋. A button is drawn only when the group
        ' has height, and it is coloured by the gender found below.
        For n列 As Integer = 0 To m表示部屋数
            Dim idx As Integer = VScrollBar1.Value + n列
            If n列 = m表示部屋数 OrElse
                表示用_Items.Count <= idx OrElse
                (vbTab <> beforeFloor AndAlso
                 beforeFloor <> 表示用_Items(idx).部屋) Then

                If 0 < H Then
                    Dim 部屋 As New FCLib.g3D_Data
                    部屋.Isグラデーション = False
                    ' If no reservation in the month gave a gender, the room falls back to enum
                    ' value 1 for its colours.
                    If e性別 = 0 Then
                        e性別 = 1
                    End If
                    部屋.表面色 = Color部屋表面色(e性別)
                    部屋.明影色 = Color部屋明影色(e性別)
                    部屋.暗影色 = Color部屋暗影色(e性別)
                    部屋.文字フォント = f
                    部屋.文字色 = Color部屋文字色(e性別)
                    部屋.文字表示位置 = 1
                    部屋.文字列 = " " & FCLib.fc.s文字関係.Mid_半角文字数指定(beforeFloor, 16, False)
                    ' Widening the room column here moves the bed column right and changes the
                    ' tooltip threshold used by pic部屋1_MouseMove.
                    m見出し_部屋Width = 120
                    FCLib.fc.gグラフィック関係.draw3Dボタン(ga, m見出し_フロアWidth + 1, W, m見出し_フロアWidth + m見出し_部屋Width + 0, W + H - 1, 部屋)
                End If
                W = n列 * mDayHeight
                H = 0
                e性別 = 0
            End If
            If n列 = m表示部屋数 OrElse
                表示用_Items.Count <= idx Then
                Exit For
            End If
            Dim ly As New List(Of Myビュー_部屋情報_Data)
            ly.Add(表示用_Items(idx))
            ' The gender is taken from the first bed in the room with a reservation on days 1–31
            ' of the month. Later beds only run the mixed-gender checks below. DateSerial carries
            ' day numbers past the month's end into the next month, so in short months the first
            ' days of the following month are checked too.
            If e性別 = 0 Then
                For n日 As Integer = 1 To 31
                    Dim cal対象日 As Date = DateSerial(Year(対象日), Month(対象日), n日)
                    Dim c予約情報 As cデータ_予約情報 = ly(0).Get予約情報(ly, ly(0).コード, cal対象日)
                    If c予約情報 IsNot Nothing Then
                        e性別 = c予約情報.en性別
                        Exit For
                    End If
                Next
            End If
            ' If any reservation in the month has a different gender from the one found, the room
            ' becomes 男女兼用. The check stays on that value for the rest of the room's beds.
            If e性別 = FCLib.en.部屋情報_性別.女性 Then
                For n日 As Integer = 1 To 31
                    Dim cal対象日 As Date = DateSerial(Year(対象日), Month(対象日), n日)
                    Dim c予約情報 As cデータ_予約情報 = ly(0).Get予約情報(ly, ly(0).コード, cal対象日)
                    If c予約情報 IsNot Nothing AndAlso
                        c予約情報.en性別 <> FCLib.en.部屋情報_性別.女性 Then
                        e性別 = FCLib.en.部屋情報_性別.男女兼用
                        Exit For
                    End If
                Next
            ElseIf e性別 = FCLib.en.部屋情報_性別.男性 Then
                For n日 As Integer = 1 To 31
                    Dim cal対象日 As Date = DateSerial(Year(対象日), Month(対象日), n日)
                    Dim c予約情報 As cデータ_予約情報 = ly(0).Get予約情報(ly, ly(0).コード, cal対象日)
                    If c予約情報 IsNot Nothing AndAlso
                        c予約情報.en性別 <> FCLib.en.部屋情報_性別.男性 Then
                        e性別 = FCLib.en.部屋情報_性別.男女兼用
                        Exit For
                    End If
                Next
            End If
            beforeFloor = 表示用_Items(idx).部屋
            H += mDayHeight
        Next

        '--------------------------------
        ' ベッド見出し
        '--------------------------------
        Dim n幅 As Integer = pic見出し1.Width - (m見出し_フロアWidth + m見出し_部屋Width)
        beforeFloor = vbTab
        W = 0
        H = 0
        For n列 As Integer = 0 To m表示部屋数
            Dim idx As Integer = VScrollBar1.Value + n列
            ' Each bed button is drawn one iteration late, for row n列 - 1. That is why the hover
            ' test compares idx - 1 with mEvent行Idx.
            If 0 < H Then
                Dim 部屋 As New FCLib.g3D_Data
                部屋.Isグラデーション = False
                部屋.表面色 = Colorベッド表面色
                If idx - 1 = mEvent行Idx Then
                    部屋.表面色 = Color.AliceBlue
                End If
                部屋.明影色 = Colorベッド明影色
                部屋.暗影色 = Colorベッド暗影色
                部屋.文字フォント = f
                部屋.文字色 = Colorベッド文字色
                部屋.文字表示位置 = 0
                部屋.文字列 = beforeFloor
                FCLib.fc.gグラフィック関係.draw3Dボタン(ga, m見出し_フロアWidth + m見出し_部屋Width + 1, W, m見出し_フロアWidth + m見出し_部屋Width + n幅 - 1, W + H - 1, 部屋)
            End If
            W = n列 * mDayHeight
            H = 0
            If n列 = m表示部屋数 OrElse
                表示用_Items.Count <= idx Then
                Exit For
            End If
            beforeFloor = FCLib.fc.s文字関係.Mid_半角文字数指定(表示用_Items(idx).ベッド名称, 11, True)
            H += mDayHeight
        Next
        '--------------------------------
        ' ベッドのない行
        '--------------------------------
        For n列 As Integer = 0 To m表示部屋数 - 1
            Dim idx As Integer = VScrollBar1.Value + n列
            If 表示用_Items.Count <= idx Then
                Dim 空行 As New FCLib.g3D_Data
                空行.Isグラデーション = False
                空行.表面色 = Colorベッド表面色
                空行.明影色 = Colorベッド表面色
                空行.暗影色 = System.Drawing.Color.FromArgb(&H99, &H99, &H99)
                空行.文字フォント = f
                空行.文字色 = Colorベッド表面色
                空行.文字表示位置 = 0
                空行.文字列 = ""
                FCLib.fc.gグラフィック関係.draw3Dボタン(ga, 0, mDayHeight * (n列) + 0, (pic見出し1.Width - 1), ((mDayHeight * n列) + mDayHeight - 1), 空行)
            End If
        Next

        f.Dispose()
    End Sub
    Private Sub picスケジュール1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picスケジュール1.MouseDoubleClick
        Dim n列 As Integer = Fix(e.Y / mDayHeight)
        Dim idx As Integer = VScrollBar1.Value + n列

        ' Outing boxes are hit-tested first, so a double-click on one never reaches the
        ' reservation or empty-cell paths.
        Dim c外出外泊 As FirstCareV5.cデータ_外出外泊 = Me.find_外出外泊スケジュール(e.X, e.Y)
        If Not c外出外泊 Is Nothing Then
            For Each c As FirstCareV5.cデータ_外出外泊 In Me.表示用Items_外出外泊
                c.Is選択枠表示 = c.Equals(c外出外泊)
            Next
            Me.picスケジュール1.Refresh()
            RaiseEvent _My外出外泊DoubleClick(Me, c外出外泊)
            Exit Sub
        End If

        ' mSelectedスケジュール was set by the MouseDown of the same double-click, so it shows the bar
        ' under the pointer, or Nothing over an empty cell.
        If mSelectedスケジュール IsNot Nothing Then
            RaiseEvent _My予約情報DoubleClick(Me, mSelectedスケジュール)
        Else
            '----------------------------------
            ' スケジュールが選択されていない場合、
            ' 空き枠をクリックしているかを確認する
            If 0 <= mEvent行Idx AndAlso
                mEvent行Idx < 表示用_Items.Count AndAlso
                Me.mEvent日付 <= FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(Me.対象日)) Then
                ' Maps the filtered row back to its index in Items by object identity, because the
                ' event reports an Items index.
                For n行 As Integer = 0 To Items.Count - 1
                    If 表示用_Items(mEvent行Idx).Equals(Items(n行)) Then
                        'ここで行データが取得できた。
                        'あとは＠日付を使って予約情報を作れる!!
                        RaiseEvent _Myビュー背景DoubleClick(n行, mEvent日付)
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub
    Private Sub picスケジュール1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picスケジュール1.MouseLeave
        ToolTip1.Hide(picスケジュール1)
        ' Clearing the hover state and repainting removes the day-strip and bed-heading highlights
        ' after the pointer leaves.
        mEvent日付 = 0
        mEvent行Idx = -1
        picゲージ.Refresh()
        pic見出し1.Refresh()
    End Sub
    Private Sub picスケジュール1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picスケジュール1.MouseDown
        ' Clears the selected user and repaints the headings before hit-testing. The outing path
        ' below does not clear mSelectedスケジュール.
        mSelected利用者 = ""
        pic見出し1.Refresh()

        Dim selected外出外泊 As FirstCareV5.cデータ_外出外泊 = Me.find_外出外泊スケジュール(e.X, e.Y)
        If Not selected外出外泊 Is Nothing Then
            For Each c As FirstCareV5.cデータ_外出外泊 In Me.表示用Items_外出外泊
                c.Is選択枠表示 = c.Equals(selected外出外泊)
            Next
            Me.picスケジュール1.Refresh()
            RaiseEvent _My外出外泊Click(Me, selected外出外泊)
            Exit Sub
        End If


        ' On a handover column two bars can overlap. The first one in the bed's list is selected.
        Dim lp As List(Of FirstCareV5.cデータ_予約情報) = find(e.X, e.Y)
        mSelectedスケジュール = Nothing
        If lp.Count > 0 Then
            mSelectedスケジュール = lp(0)
        End If
        picスケジュール1.Refresh()
    End Sub
#Region "説明"
    '----------------------------------------------------------------
    '現在のマウスポインタの位置から何行目かが計算でき、それにVスクロールバーのValueを足せば
    '登録データに対するインデックスが求められる
    '----------------------------------------------------------------
#End Region
    Private Sub picスケジュール1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picスケジュール1.MouseMove

        Dim n列 As Integer = Fix(e.Y / mDayHeight)
        Dim idx As Integer = VScrollBar1.Value + n列

        ' The day column is X divided by 21, truncated, plus 1. For example, X = 50 gives day 3.
        ' The headings are repainted only when the cell under the pointer changes.
        Dim n日付 As Integer = Fix(e.X / mDayWidth) + 1
        If mEvent日付 <> n日付 OrElse
            mEvent行Idx <> idx Then
            mEvent日付 = n日付
            mEvent行Idx = idx
            picゲージ.Refresh()
            pic見出し1.Refresh()
        End If

        '予約情報
        '******************************
        ' ツールチップ (予約情報）
        '******************************
        If 0 > idx OrElse
            idx >= 表示用_Items.Count Then
            ToolTip1.Hide(picスケジュール1)
            Exit Sub
        End If
        picスケジュール1.Focus()

        Dim c外出外泊 As FirstCareV5.cデータ_外出外泊 = Me.find_外出外泊スケジュール(e.X, e.Y)
        If Not c外出外泊 Is Nothing Then
            If e.X = mスケジュールToolTipX AndAlso
                e.Y = mスケジュールToolTipY Then
                Exit Sub
            End If
            mスケジュールToolTipX = e.X
            mスケジュールToolTipY = e.Y

            Dim message2 As String = ""

            With c外出外泊
                ' Later flags override earlier ones, so 面会 takes precedence over 受診, 受診 over 外泊,
                ' and any of them over the default 外出.
                Dim s日付 As String = "外出"
                If .Is外泊 Then s日付 = "外泊"
                If .Is受診 Then s日付 = "受診"
                If .Is面会 Then s日付 = "面会"
                ' Short absences show clock times, while overnight stays show month and day.
                If .Is外出 OrElse .Is受診 OrElse .Is面会 Then
                    s日付 = s日付 & " " & FCLib.fc.d日付関係.時間HM(.開始日時, False) & "～" & FCLib.fc.d日付関係.時間HM(.終了日時, False)
                Else
                    s日付 = s日付 & " " & FCLib.fc.d日付関係.和暦MD(.開始日時, False) & "～" & FCLib.fc.d日付関係.和暦MD(.終了日時, False)
                End If
                message2 = .本人_氏名 & " 【" & s日付 & "】" & .外出外泊先
                message2 = message2 & vbCr
                ' Only the first line of the comment is kept. ReDim Preserve s(0) cuts the split
                ' array down to its first element.
                Dim s() As String = Split(.コメント, vbCrLf)
                ReDim Preserve s(0)
                message2 = message2 & s(0)


            End With
            ToolTip1.Show(message2, picスケジュール1, e.X + 5, e.Y + 10)
            Exit Sub
        End If

        Dim lp As List(Of FirstCareV5.cデータ_予約情報) = find(e.X, e.Y)

        If 0 = lp.Count Then
            ToolTip1.Hide(picスケジュール1)
            Exit Sub
        End If

        If e.X = mスケジュールToolTipX AndAlso
           e.Y = mスケジュールToolTipY Then
            Exit Sub
        End If
        mスケジュールToolTipX = e.X
        mスケジュールToolTipY = e.Y


        Dim message As String = ""
        Dim s迎送情報 As String = ""
        Dim s終了 As String = ""
        Dim s終了迎送 As String = ""
        Dim c受入_送迎情報 As FirstCareV5.cデータ_予約情報
        Dim c終了_送迎情報 As FirstCareV5.cデータ_予約情報

        ' 日付が無い時の異常終了回避
        c受入_送迎情報 = lp(0)
        c終了_送迎情報 = lp(0)
        If lp.Count > 1 Then
            c受入_送迎情報 = lp(1)
            ' For example, lp(0) 10th–20th and lp(1) 1st–10th: 20th > 1st, so they are swapped and
            ' the stay ending on the 10th is listed first. For lp(0) 1st–10th and lp(1) 10th–20th,
            ' 10th is not greater than 10th, so the order is kept.
            If c終了_送迎情報.終了日 > c受入_送迎情報.開始日 Then
                c終了_送迎情報 = lp(1)
                c受入_送迎情報 = lp(0)
            End If
        End If

        '--------------------------------------------
        ' 最終予約終了
        '--------------------------------------------
        With c終了_送迎情報
            s終了 = FCLib.fc.d日付関係.和暦YMD(.終了日, False)
            ' An end date of 31 Dec 2099 is shown as (無期限) instead of a date.
            If #12/31/2099# = .終了日 Then
                s終了 = "(無期限)"
            End If
            ' (迎) follows the start date for pickup and pickup-and-drop-off types. (送) follows the
            ' end date for drop-off types.
            If .en送迎区分 = FCLib.en.送迎加算_タイプ.お迎え加算 OrElse
                .en送迎区分 = FCLib.en.送迎加算_タイプ.お迎え_お送り加算 Then
                s迎送情報 = "(迎)"
            End If
            If .en送迎区分 = FCLib.en.送迎加算_タイプ.お送り加算 OrElse
                .en送迎区分 = FCLib.en.送迎加算_タイプ.お迎え_お送り加算 Then
                s終了迎送 = "(送)"
            End If
            message = message & .利用者名 & " " & FCLib.fc.d日付関係.和暦YMD(.開始日, False) & s迎送情報 & "～" & s終了 & s終了迎送
        End With
        '--------------------------------------------
        ' 最初予約終了
        '--------------------------------------------
        If 1 < lp.Count Then
            With c受入_送迎情報
                s終了 = FCLib.fc.d日付関係.和暦YMD(.終了日, False)
                If #12/31/2099# = .終了日 Then
                    s終了 = "(無期限)"
                End If
                s迎送情報 = ""
                s終了迎送 = ""
                If .en送迎区分 = FCLib.en.送迎加算_タイプ.お迎え加算 OrElse
                    .en送迎区分 = FCLib.en.送迎加算_タイプ.お迎え_お送り加算 Then
                    s迎送情報 = "(迎)"
                End If
                If .en送迎区分 = FCLib.en.送迎加算_タイプ.お送り加算 OrElse
                    .en送迎区分 = FCLib.en.送迎加算_タイプ.お迎え_お送り加算 Then
                    s終了迎送 = "(送)"
                End If
                message = message & vbCr
                message = message & .利用者名 & " " & FCLib.fc.d日付関係.和暦YMD(.開始日, False) & s迎送情報 & "～" & s終了 & s終了迎送
            End With
        End If
        ToolTip1.Show(message, picスケジュール1, e.X + 5, e.Y + 10)
    End Sub

    ''' <summary>
    ''' Converts a date-time span to pixels from the first day of the month of 対象日. Whole days are
    ''' worth 21 px and whole hours of the time of day 0.875 px. DateDiff in hours counts hour
    ''' boundaries, so minutes are dropped. For example, 3rd 12:30 gives 42 + CInt(10.5) = 52, and
    ''' 3rd 18:00 gives 42 + CInt(15.75) = 58, so the width is 6.
    ''' </summary>
    Private Sub calc日時To時間あたりのドット数(ByVal 開始日時 As Date, ByVal 終了日時 As Date, ByRef left As Integer, ByRef width As Integer)
        Dim シフト_ドット数 As Double

        シフト_ドット数 = Me.m1日当りのドット数 / 24
        Dim 基準日 As Date = FCLib.fc.d日付関係.月初(対象日)

        ' The time part is rebuilt on 基準日 so that the hour DateDiff measures only the time of day
        ' and not whole days again.
        left = CInt(m1日当りのドット数 * DateDiff(DateInterval.Day, 基準日, FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(開始日時)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
        left = left + CInt(シフト_ドット数 * DateDiff(DateInterval.Hour, 基準日, FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(基準日) & " " & FCLib.fc.d日付関係.時間HM(開始日時, False)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))

        width = CInt(m1日当りのドット数 * DateDiff(DateInterval.Day, 基準日, FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(終了日時)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
        width = width + CInt(シフト_ドット数 * DateDiff(DateInterval.Hour, 基準日, FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(基準日) & " " & FCLib.fc.d日付関係.時間HM(終了日時, False)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
        ' width is converted from an end position into a length. An end before the start therefore
        ' gives a negative width.
        width = width - left
    End Sub
    ''' <summary>
    ''' Returns an outing only if it belongs to a resident whose reservation bar is under the point
    ''' in this row. It must start or end in the month of 対象日, and its hourly box must cover x. The
    ''' first match in bar order and then outing order is returned.
    ''' </summary>
    Private Function find_外出外泊スケジュール(ByVal x As Integer, ByVal y As Integer) As FirstCareV5.cデータ_外出外泊
        Dim n行 As Integer = Fix(y / mDayHeight)
        Dim 利用者コード As String
        Dim c予約情報s As List(Of cデータ_予約情報)
        Dim C予約情報 As cデータ_予約情報
        Dim X座標 As Integer
        Dim width As Integer
        c予約情報s = Me.find(x, y)
        If c予約情報s Is Nothing Then
            Return Nothing
        End If
        For Each C予約情報 In c予約情報s
            利用者コード = C予約情報.FK_利用者


            For Each selected外出外泊 As FirstCareV5.cデータ_外出外泊 In Me.表示用Items_外出外泊
                If selected外出外泊.FK_利用者 <> 利用者コード Then
                    Continue For
                End If

                If FCLib.fc.d日付関係.西暦YM_Int(selected外出外泊.開始日時) <> FCLib.fc.d日付関係.西暦YM_Int(Me.対象日) AndAlso
                    FCLib.fc.d日付関係.西暦YM_Int(selected外出外泊.終了日時) <> FCLib.fc.d日付関係.西暦YM_Int(Me.対象日) Then
                    Continue For
                End If
                X座標 = 0
                width = 0
                Me.calc日時To時間あたりのドット数(selected外出外泊.外出外泊_スケジュール表示用_開始日時, selected外出外泊.外出外泊_スケジュール表示用_終了日時, X座標, width)
                If X座標 <= x AndAlso
                    x <= X座標 + width Then
                    Return selected外出外泊
                End If
            Next
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns every reservation on the visible row under y whose day span covers x. Two are
    ''' returned on a handover day. For example, a stay from the 1st to the 10th covers pixels 0–209
    ''' and one from the 10th to the 20th covers 189–419, so x values from 189 to 209 hit both.
    ''' </summary>
    Private Function find(ByVal x As Integer, ByVal y As Integer) As List(Of FirstCareV5.cデータ_予約情報)
        Dim rtn As New List(Of FirstCareV5.cデータ_予約情報)
        Dim idx As Integer

        Dim n列 As Integer = Fix(y / mDayHeight)
        idx = VScrollBar1.Value + n列

        If idx < 表示用_Items.Count Then
            For Each c予約情報 As FirstCareV5.cデータ_予約情報 In 表示用_Items(idx).予約情報リスト
                Dim X座標 As Integer = 0
                Dim width As Integer = 0
                calc日付To座標Left_Width(c予約情報.開始日, c予約情報.終了日, X座標, width)
                If X座標 <= x AndAlso
                    x <= X座標 + width Then
                    rtn.Add(c予約情報)
                End If
            Next
        End If
        Return rtn
    End Function
    Private Sub picスケジュール1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picスケジュール1.Paint
        If FCLib.fc._Isデザインモード() Then Exit Sub
        '--------------------------------------
        ' 縦横ガイド
        '--------------------------------------
        Dim ga As System.Drawing.Graphics = e.Graphics
        Dim Guide As New FCLib.g3D_Data
        Dim X As Integer
        Dim Y As Integer
        Dim num1 As Integer
        Dim num_X As Integer
        Dim num_Y As Integer
        Guide.Isグラデーション = False
        Guide.表面色 = System.Drawing.Color.FromArgb(&HE6, &HE6, &HE6)
        Guide.明影色 = System.Drawing.Color.White
        Guide.暗影色 = System.Drawing.Color.FromArgb(&H99, &H99, &H99)

        FCLib.fc.gグラフィック関係.draw3D矩形(ga, 0, 0, (picスケジュール1.Width - 1), (picスケジュール1.Height - 1), Guide)

        For num1 = 1 To m表示部屋数 - 1 + 1
            Y = num1 * mDayHeight
            FCLib.fc.gグラフィック関係.draw直線(ga, 0, Y, picスケジュール1.Width - 1 - 1, Y, Guide.明影色, 1)
        Next
        For num1 = 1 To 31
            X = num1 * mDayWidth
            FCLib.fc.gグラフィック関係.draw直線(ga, X, 0, X, picスケジュール1.Height - 1 - 1, Guide.明影色, 1)
        Next
        For num1 = 1 To m表示部屋数 - 1 + 1
            Y = num1 * mDayHeight - 1
            FCLib.fc.gグラフィック関係.draw直線(ga, 0, Y, picスケジュール1.Width - 1, Y, Guide.暗影色, 1)
        Next
        For num1 = 1 To 31
            X = num1 * mDayWidth - 1
            FCLib.fc.gグラフィック関係.draw直線(ga, X, 0, X, picスケジュール1.Height - 1, Guide.暗影色, 1)
        Next
        For num_Y = 1 To m表示部屋数
            Y = num_Y * mDayHeight - 1
            For num_X = 1 To 31
                X = num_X * mDayWidth - 1
                FCLib.fc.gグラフィック関係.draw点(ga, X, Y, Guide.表面色)
            Next
        Next

        Dim idx As Integer
        If 表示用_Items Is Nothing Then Exit Sub

        '-----------------------------------
        'お部屋スケジュール表示
        '-----------------------------------
        Dim AA As System.Drawing.Font = New System.Drawing.Font("ＭＳ ゴシック", 9, System.Drawing.FontStyle.Regular)
        For n列 As Integer = 0 To m表示部屋数 - 1
            idx = VScrollBar1.Value + n列
            If idx >= 表示用_Items.Count Then Exit For

            Dim IsExit As Boolean = False
            ' Only reservations that touch the displayed month are drawn. Positions come from
            ' calc日付To座標Left_Width, so bars are clamped at the month's first day.
            For Each c予約情報 As FirstCareV5.cデータ_予約情報 In 表示用_Items(idx).Make日付情報List(対象日)
                Dim X座標 As Integer = 0
                Dim n座標X As Integer = 0
                Dim n幅 As Integer = 0
                Dim Y座標 As Integer = 0

                n座標X = n列 * mDayHeight
                Y座標 = mDayHeight - 1


                With c予約情報

                    Me.calc日付To座標Left_Width(.開始日, .終了日, X座標, n幅)
                End With
                Dim 利用者名 As String
                Dim s_Width As Integer
                Dim s座標 As System.Drawing.SizeF
                Dim X1座標 As Integer
                Dim X2座標 As Integer

                Guide.文字フォント = AA
                Guide.文字色 = Colorスケジュール文字色(c予約情報.予約確定フラグ, c予約情報.en性別)
                Guide.文字表示位置 = FCLib.en.表示位置.左
                利用者名 = "　" & c予約情報.利用者名
                s_Width = n幅
                Do While 2 < 利用者名.Length
                    s座標 = FCLib.fc.gグラフィック関係.calc文字列_高さと幅(ga, 利用者名, AA)
                    If s座標.Width < s_Width Then
                        Exit Do
                    End If
                    利用者名 = Mid(利用者名, 1, Len(利用者名) - 1)
                Loop
                Guide.文字列 = 利用者名
                Guide.表面色 = Colorスケジュール表面色(c予約情報.予約確定フラグ, c予約情報.en性別)
                Guide.明影色 = Colorスケジュール明影色(c予約情報.予約確定フラグ, c予約情報.en性別)
                Guide.暗影色 = Colorスケジュール暗影色(c予約情報.予約確定フラグ, c予約情報.en性別)
                Guide.文字表示X座標 = 1
                Guide.文字表示Topマージン = 2

                X1座標 = X座標
                X2座標 = X座標 + n幅
                Dim lp2 As List(Of FirstCareV5.cデータ_予約情報)
                Dim lp1 As List(Of FirstCareV5.cデータ_予約情報)

                ' Probes 4 px inside each end of the bar. If another bar shares the start column,
                ' the bottom-left corner moves one day right. If one shares the end column, the
                ' top-right corner moves one day left. Two bars meeting on a handover day
                ' therefore split that cell along a diagonal.
                lp2 = find(X1座標 + 4, n座標X + 4)
                If lp2.Count > 1 Then X1座標 = X1座標 + mDayWidth
                lp1 = find(X2座標 - 4, n座標X + 4)
                If lp1.Count > 1 Then X2座標 = X2座標 - mDayWidth
                FCLib.fc.gグラフィック関係.draw3D多角形_ボタン(ga, New System.Drawing.Point(X座標, n座標X), New System.Drawing.Point(X2座標, n座標X), New System.Drawing.Point(X座標 + n幅, n座標X + Y座標), New System.Drawing.Point(X1座標, n座標X + Y座標), Guide, True, True, Nothing)
                Dim i円X座標 As Integer = X座標 + 6 + 4
                Dim i円Y座標 As Integer = n座標X + 6 - 2
                Dim i径 As Integer = 3
                Dim col円色 As System.Drawing.Color = System.Drawing.Color.White
                ' The pickup and drop-off dots are white for confirmed reservations and grey for
                ' provisional ones.
                If c予約情報.予約確定フラグ = False Then col円色 = System.Drawing.Color.FromArgb(&HC8, &HC8, &HC8)
                If 1 = lp2.Count Then
                    i円X座標 = i円X座標 - 4
                End If
                ' The pickup dot is drawn at the top left only when the stay starts in this month.
                ' It moves 4 px left when no other bar shares the start column.
                If FCLib.fc.d日付関係.西暦YM_Int(対象日) = FCLib.fc.d日付関係.西暦YM_Int(c予約情報.開始日) Then

                    If c予約情報.en送迎区分 = FCLib.en.送迎加算_タイプ.お迎え加算 OrElse
                        c予約情報.en送迎区分 = FCLib.en.送迎加算_タイプ.お迎え_お送り加算 Then
                        FCLib.fc.gグラフィック関係.draw円_塗りつぶし(ga, i円X座標, i円Y座標, i径, col円色)
                    End If

                End If

                ' The drop-off dot is drawn at the bottom right only when the stay ends in this
                ' month. It moves 5 px right when no other bar shares the end column.
                If FCLib.fc.d日付関係.西暦YM_Int(対象日) = FCLib.fc.d日付関係.西暦YM_Int(c予約情報.終了日) Then
                    If c予約情報.en送迎区分 = FCLib.en.送迎加算_タイプ.お送り加算 OrElse
                        c予約情報.en送迎区分 = FCLib.en.送迎加算_タイプ.お迎え_お送り加算 Then
                        i円X座標 = X座標 + n幅 - 6 - 5
                        If 1 = lp1.Count Then
                            i円X座標 = i円X座標 + 5
                        End If
                        i円Y座標 = n座標X + Y座標 - 6 + 2
                        FCLib.fc.gグラフィック関係.draw円_塗りつぶし(ga, i円X座標, i円Y座標, i径, col円色)
                    End If

                End If
                ' The selected reservation gets a blue outline that follows the same slanted
                ' outline as its bar.
                If c予約情報.Equals(Me.mSelectedスケジュール) Then
                    FCLib.fc.gグラフィック関係.draw多角形(ga,
                                       New System.Drawing.Point() _
                                           {New System.Drawing.Point(X座標, n座標X),
                                           New System.Drawing.Point(X2座標 - 1, n座標X),
                                           New System.Drawing.Point(X座標 + n幅 - 1, n座標X + Y座標 - 1),
                                            New System.Drawing.Point(X1座標, n座標X + Y座標 - 1)} _
                                   , System.Drawing.Color.Blue _
                                   , 1)
                End If
                IsExit = True
            Next
            If Me.表示用Items_外出外泊 Is Nothing Then
                Continue For
            End If
            Dim c対象月初 As Date = FCLib.fc.d日付関係.月初(対象日)
            Dim c対象月末 As Date = FCLib.fc.d日付関係.月末_最終時間(c対象月初)
            For Each selected外出外泊 As FirstCareV5.cデータ_外出外泊 In Me.表示用Items_外出外泊

                ' Outings that do not overlap the month are skipped. Isお互いの期間が重なっている receives True
                ' as its last argument.
                If FCLib.fc.d日付関係.Isお互いの期間が重なっている(c対象月初, c対象月末, selected外出外泊.開始日時, selected外出外泊.終了日時, True) = False Then
                    Continue For
                End If
                ' An outing is drawn in this row only under a reservation of the same resident
                ' that fully contains it. The reservation end is extended to 23:59:59 so that an
                ' outing on the last day still counts.
                For Each c予約情報 As FirstCareV5.cデータ_予約情報 In 表示用_Items(idx).予約情報リスト
                    If selected外出外泊.FK_利用者 <> c予約情報.FK_利用者 Then
                        Continue For
                    End If

                    Dim c開始 As Date = c予約情報.開始日
                    Dim c終了 As Date = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(c予約情報.終了日) & " 23:59:59")
                    If FCLib.fc.d日付関係.Is期間の中に完全に含まれる(c開始, c終了, selected外出外泊.開始日時, selected外出外泊.終了日時) = False Then
                        Continue For
                    End If
                    Dim n高さ As Integer = 0
                    Dim n上端 As Integer = 0

                    n上端 = n列 * mDayHeight
                    n高さ = mDayHeight - 1

                    Dim 部屋 As New FCLib.g3D_Data

                    If selected外出外泊.Is外出 Then
                        部屋.表面色 = d外出外泊.Color外出_表面色
                        部屋.暗影色 = d外出外泊.Color外出_明影色
                        部屋.明影色 = d外出外泊.Color外出_暗影色
                    ElseIf selected外出外泊.Is外泊 Then
                        部屋.表面色 = d外出外泊.Color外泊_表面色
                        部屋.暗影色 = d外出外泊.Color外泊_明影色
                        部屋.明影色 = d外出外泊.Color外泊_暗影色
                    ElseIf selected外出外泊.Is受診 Then
                        部屋.表面色 = d外出外泊.Color受診_表面色
                        部屋.暗影色 = d外出外泊.Color受診_明影色
                        部屋.明影色 = d外出外泊.Color受診_暗影色
                    ElseIf selected外出外泊.Is面会 Then
                        部屋.表面色 = d外出外泊.Color面会_表面色
                        部屋.暗影色 = d外出外泊.Color面会_明影色
                        部屋.明影色 = d外出外泊.Color面会_暗影色
                    End If
                    部屋.文字フォント = AA
                    部屋.文字色 = System.Drawing.Color.Black
                    部屋.文字表示位置 = FCLib.en.表示位置.左
                    部屋.文字列 = ""

                    部屋.Isグラデーション = False

                    Dim シフトleft As Integer = 0
                    Dim シフトwidth As Integer = 0

                    ' The box uses hourly positioning, so a few hours' absence shows as a narrow
                    ' box inside the day column.
                    Me.calc日時To時間あたりのドット数(selected外出外泊.外出外泊_スケジュール表示用_開始日時, selected外出外泊.外出外泊_スケジュール表示用_終了日時, シフトleft, シフトwidth)

                    FCLib.fc.gグラフィック関係.draw3Dボタン(ga, シフトleft, n上端, シフトleft + シフトwidth, n上端 + n高さ - 0, 部屋)
                    ' Is選択枠表示 is set by the click handlers on exactly one outing, which gets an
                    ' orange frame.
                    If selected外出外泊.Is選択枠表示 Then
                        FCLib.fc.gグラフィック関係.draw多角形(ga,
                                       New System.Drawing.Point() _
                                           {New System.Drawing.Point(シフトleft, n上端),
                                            New System.Drawing.Point(シフトleft + シフトwidth - 1, n上端),
                                            New System.Drawing.Point(シフトleft + シフトwidth - 1, n上端 + n高さ - 0),
                                            New System.Drawing.Point(シフトleft, n上端 + n高さ - 0)} _
                                   , System.Drawing.Color.FromArgb(255, 194, 14) _
                                   , 1)
                    End If
                Next
            Next

        Next
        AA.Dispose()

    End Sub
    ''' <summary>
    ''' Converts a date span to a bar position in the month of 対象日. A span entirely outside the
    ''' month gives left -1 and width -1, and a start before the first day is clamped to day 1. For
    ''' example, a stay from the 25th of the previous month to the 5th gives left 0 and width 21 × 5
    ''' - 1 = 104.
    ''' </summary>
    Private Sub calc日付To座標Left_Width(ByVal kaisiBi As Date, ByVal syuryoBi As Date, ByRef left As Integer, ByRef width As Integer)
        Dim シフトDay As Date
        Dim シフト_日数 As Long
        Dim シフト_finsh日数 As Long
        シフトDay = FCLib.fc.d日付関係.月初(Me.対象日)

        If syuryoBi < シフトDay OrElse FCLib.fc.d日付関係.月末(シフトDay) < kaisiBi Then
            left = -1
            width = -1
            Exit Sub
        End If

        Dim シフト_kaisiBi As Date = kaisiBi
        If シフト_kaisiBi < シフトDay Then
            シフト_kaisiBi = シフトDay
        End If


        シフト_日数 = DateDiff(DateInterval.Day, シフトDay, シフト_kaisiBi, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        left = CType(シフト_日数 * m1日当りのドット数, Integer)

        シフト_finsh日数 = DateDiff(DateInterval.Day, シフト_kaisiBi, syuryoBi, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
        ' Inclusive days × 21, minus 1 px so that adjacent bars leave the grid line visible, and
        ' never less than 1. The end is not clamped, so a bar running past the month is drawn
        ' beyond the last column.
        width = Math.Max(1, mDayWidth * CInt(シフト_finsh日数) - 1)
    End Sub
    Private Sub pic時間軸_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pic時間軸.Paint
        Dim ga As System.Drawing.Graphics = e.Graphics
        FCLib.fc.gグラフィック関係.draw四角形(ga, 0, 0, 1, pic時間軸.Height, System.Drawing.Color.FromArgb(&H88, &H88, &HFF), 1)
        FCLib.fc.gグラフィック関係.draw直線(ga, 2, 0, 2, pic時間軸.Height, System.Drawing.Color.FromArgb(&H55, &H55, &HC0), 1)
    End Sub

    ''' <summary>
    ''' Positions the time-axis marker at i指定日 in whole days × 21 px plus hours × 0.875 px. The
    ''' marker is hidden when i指定日 is not in the same month as 対象日. The offset is counted from the
    ''' first day of the current month, which is the same month once the check has passed.
    ''' </summary>
    Public Sub Set時間軸(ByVal i指定日 As Date)

        Dim s_月初 As Date = FCLib.fc.d日付関係.月初(FCLib.fc.d日付関係.当日(False))
        Dim s_月末 As Date = FCLib.fc.d日付関係.月末(FCLib.fc.d日付関係.当日(False))

        If FCLib.fc.d日付関係.西暦YM_Int(対象日) <> FCLib.fc.d日付関係.西暦YM_Int(i指定日) Then
            pic時間軸.Visible = False
            Exit Sub
        End If

        With pic時間軸
            Dim x As Integer
            Dim time_Hours As Integer
            Dim time_milliSecond As Long
            Dim time_ドット数 As Double

            ' Despite the variable's name, this holds the whole-day offset from the first day of
            ' the month.
            time_milliSecond = DateDiff(DateInterval.Day, s_月初, i指定日, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            x = CType(time_milliSecond * m1日当りのドット数, Integer)

            time_Hours = FCLib.fc.ToInt(FCLib.fc.d日付関係.時間HM(i指定日, False), False)

            time_ドット数 = m1日当りのドット数 / 24

            x = x + CType(time_ドット数 * time_Hours, Integer)

            .Top = 0
            .Left = picスケジュール1.Left + x
            .Visible = True
        End With
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        picスケジュール1.Refresh()
        pic見出し1.Refresh()
    End Sub
    Private Sub Myビュー_日常業務デイ_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
    End Sub
    Private Sub Panel1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseWheel
        If e.X < 0 OrElse
            e.X > Me.Width OrElse
            e.Y < 0 OrElse
            e.Y > Me.Height Then
            Me.Parent.Focus()
            Exit Sub
        End If
        ' Each 120-unit wheel notch scrolls one row, and the sign is flipped so that rolling the
        ' wheel forward moves up the list.
        Dim tmpValue = CInt((e.Delta * 1) / 120) * -1 + VScrollBar1.Value
        If tmpValue < VScrollBar1.Minimum Then tmpValue = VScrollBar1.Minimum
        ' The first visible row is limited so that the last page stays full. For example, 20 beds
        ' with LargeChange 15 allow values up to 19 - 15 + 1 = 5.
        If tmpValue + VScrollBar1.LargeChange > VScrollBar1.Maximum + 1 Then tmpValue = VScrollBar1.Maximum - VScrollBar1.LargeChange + 1
        VScrollBar1.Value = tmpValue
    End Sub
End Class
