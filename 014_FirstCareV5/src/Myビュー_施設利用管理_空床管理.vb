' Draws a scrollable month chart of beds, where each row is one bed record of the nested class,
' each of the 31 grid columns is a day, and reservations appear as coloured bars. Callers hand a
' bed list to Items, which sorts it in place by building, floor, room and code. It then runs the
' list through the 絞込み filter fields into 表示用_Items, the list that every paint and mouse handler
' indexes, offset by VScrollBar1.Value as the first visible row. 対象日 picks the month shown;
' changes to it, to the filter fields or to reservations reach the screen only after Refresh
' reapplies the filters and repaints. Mouse handlers store the hovered day and row and the clicked
' reservation in fields that the paint handlers read, and double-clicks are reported through the
' two public events.
Imports FCLib
Imports FCLib.en

Public Class Myビュー_施設利用管理_空床管理
    ''' <summary>
    ''' One bed row of the chart: its code, the building and floor cut from that code, the room and
    ''' bed name, and the reservations placed on it. Most methods take the whole row list as ioリスト
    ''' and work on that list rather than on the instance, so any instance can be used to call them;
    ''' Make日付情報List reads the instance's own 予約情報リスト.
    ''' </summary>
    Public Class Myビュー_日常業務デイ_施設系_Data
        ''' <summary>
        ''' Key matched against FK_部屋コード of reservations and used by the lookups; its second and
        ''' third characters become フロア and 建物情報.
        ''' </summary>
        Public コード As String

        Public 建物情報 As String
        Public フロア As String
        Public 部屋 As String
        Public ベッド名称 As String
        ''' <summary>
        ''' Created empty by Add部屋情報; every lookup iterates it without a null check, so a row built
        ''' any other way needs it set before use.
        ''' </summary>
        Public 予約情報リスト As List(Of cデータ_予約情報)


        ''' <summary>
        ''' 部屋情報リストに部屋情報を追加する
        ''' </summary>
        ''' <param name="ioリスト"></param>
        ''' <param name="iコード"></param>
        ''' <param name="iフロア情報"></param>
        ''' <param name="i部屋"></param>
        ''' <param name="i部屋名称"></param>
        Public Sub Add部屋情報(ioリスト As List(Of Myビュー_日常業務デイ_施設系_Data), ByVal iコード As String, ByVal iフロア情報 As String, ByVal i部屋 As String, ByVal i部屋名称 As String)
            '追加済み

            For Each d部屋情報 In ioリスト
                With d部屋情報
                    ' A code already in the list makes the call a no-op, so a second call with the
                    ' same code keeps the first row and ignores the new room and name.
                    If .コード = iコード Then
                        Return
                    End If
                End With
            Next

            '新規追加

            Dim d追加情報 = New Myビュー_日常業務デイ_施設系_Data
            With d追加情報
                .コード = iコード
                ' Building and floor come from fixed positions in the code: for a code "X21", 建物情報
                ' is "1" (third character) and フロア is "2" (second character).
                .建物情報 = Mid(.コード, 3, 1)
                .フロア = Mid(.コード, 2, 1)
                .部屋 = i部屋
                .ベッド名称 = i部屋名称
                .予約情報リスト = New List(Of cデータ_予約情報)
            End With
            ioリスト.Add(d追加情報)
        End Sub

        ''' <summary>
        ''' 予約情報をリストの リストに追加する
        ''' 例：部屋のリスト
        ''' </summary>
        ''' <param name="ioリスト"></param>
        ''' <param name="i予約情報"></param>
        Private Sub subProc予約情報(ioリスト As List(Of Myビュー_日常業務デイ_施設系_Data), ByVal i予約情報 As cデータ_予約情報, ByVal isAdd As Boolean)
            ' Finds the row whose コード equals the reservation's FK_部屋コード; if none matches, the call
            ' does nothing. Within that row a reservation with the same 更新キー is removed first, so
            ' Add予約情報 replaces an earlier copy instead of duplicating it, and Remove予約情報 only
            ' deletes.
            For Each d部屋情報 In ioリスト
                With d部屋情報
                    If .コード = i予約情報.FK_部屋コード Then
                        Dim b予約存在 = False
                        For Each d予約情報 In .予約情報リスト
                            With d予約情報
                                If .更新キー = i予約情報.更新キー Then
                                    d部屋情報.予約情報リスト.Remove(d予約情報)
                                    ' Leaving the loop right after Remove is required, because
                                    ' continuing a For Each over a list that was just changed
                                    ' makes the enumerator throw. Only the first entry with this
                                    ' key is removed.
                                    Exit For
                                End If
                            End With
                        Next
                        If isAdd Then
                            .予約情報リスト.Add(i予約情報)
                        End If
                        ' Only the first row with a matching code is updated.
                        Return
                    End If
                End With
            Next


        End Sub
        ''' <summary>
        ''' Inserts the reservation into its room row, replacing any entry with the same 更新キー.
        ''' </summary>
        Public Sub Add予約情報(ioリスト As List(Of Myビュー_日常業務デイ_施設系_Data), ByVal i予約情報 As cデータ_予約情報)
            subProc予約情報(ioリスト, i予約情報, True)
        End Sub
        ''' <summary>
        ''' Removes by 更新キー, so the passed object need not be the instance stored in the list.
        ''' </summary>
        Public Sub Remove予約情報(ioリスト As List(Of Myビュー_日常業務デイ_施設系_Data), ByVal i予約情報 As cデータ_予約情報)
            subProc予約情報(ioリスト, i予約情報, False)
        End Sub

        ''' <summary>
        ''' キーから予約情報を取得する
        ''' </summary>
        ''' <param name="ioリスト"></param>
        ''' <param name="i更新キー"></param>
        ''' <returns></returns>
        Public Function Get予約情報(ioリスト As List(Of Myビュー_日常業務デイ_施設系_Data), ByVal i更新キー As String) As cデータ_予約情報
            ' An empty key is never looked up, so reservations whose 更新キー is empty can't be found
            ' through this overload.
            If "" = i更新キー Then
                Return Nothing
            End If

            ' Searches every row in list order and returns the first reservation with the key.
            For Each d部屋情報 In ioリスト
                With d部屋情報
                    For Each d予約情報 In .予約情報リスト
                        With d予約情報
                            If .更新キー = i更新キー Then
                                Return d予約情報
                            End If
                        End With
                    Next
                End With
            Next

            Return Nothing
        End Function

        ''' <summary>
        ''' 指定部屋・指定日の予約情報を返す
        ''' </summary>
        ''' <param name="ioリスト">部屋リスト</param>
        ''' <param name="iコード">部屋コード</param>
        ''' <param name="i対象日">指定部屋の指定日</param>
        ''' <returns></returns>
        Public Function Get予約情報(ioリスト As List(Of Myビュー_日常業務デイ_施設系_Data), ByVal iコード As String, ByVal i対象日 As DateTime) As cデータ_予約情報
            ' An empty code returns Nothing without searching.
            If "" = iコード Then
                Return Nothing
            End If

            '指定された部屋情報を検索する
            For Each d部屋情報 In ioリスト
                With d部屋情報
                    If .コード = iコード Then
                        '部屋情報が見つかった
                        '指定された日付を含む予約情報を返す
                        For Each d予約情報 In .予約情報リスト
                            With d予約情報
                                ' Both ends are inclusive, so a stay from the 1st to the 10th
                                ' covers the 10th; when several reservations cover the date, the
                                ' first in list order is returned.
                                If .開始日 <= i対象日 AndAlso i対象日 <= .終了日 Then
                                    Return d予約情報
                                End If
                            End With
                        Next
                    End If
                End With
            Next

            Return Nothing
        End Function

        ''' <summary>
        ''' True when any reservation of a row with this code covers the date.
        ''' </summary>
        Public Function Is予約済み(ioリスト As List(Of Myビュー_日常業務デイ_施設系_Data), ByVal iコード As String, ByVal i対象日 As DateTime) As Boolean
            Return Get予約情報(ioリスト, iコード, i対象日) IsNot Nothing
        End Function

        ''' <summary>
        ''' Counts rows that stay free over the 介護施設 span and over the ショート span starting at i対象日. A
        ''' row counts for a span when none of its reservations covers any of that span's first N
        ''' days; with the defaults 90 and 6, days 0–89 and days 0–5 are checked. Both counters are
        ''' reset to 0 first, so the ByRef arguments need no starting value.
        ''' </summary>
        Public Sub Getベッド空き状況(ioリスト As List(Of Myビュー_日常業務デイ_施設系_Data), ByVal i対象日 As DateTime,
                              ByRef o介護施設_空きベッド数 As Integer, ByRef oショート_空きベッド数 As Integer,
                              Optional ByVal i介護施設_空き日数 As Integer = 90, Optional ByVal iショート_空き日数 As Integer = 6)
            o介護施設_空きベッド数 = 0
            oショート_空きベッド数 = 0

            For Each d部屋情報 In ioリスト
                With d部屋情報
                    Dim b介護施設_空き = True
                    Dim bショート_空き = True
                    ' One pass over the days serves both spans; a day only affects a flag while i
                    ' is below that span's limit. With the defaults, a reservation on day 10
                    ' clears the 介護施設 flag but leaves the ショート flag set.
                    For i = 0 To Math.Max(i介護施設_空き日数, iショート_空き日数)
                        Dim d対象日 = DateAdd(DateInterval.Day, i, i対象日)
                        ' Looks the row up again by its code across the whole list, so another row
                        ' with the same コード would also be consulted; Add部屋情報 keeps codes unique.
                        Dim d予約情報 = .Get予約情報(ioリスト, .コード, d対象日)
                        If i < i介護施設_空き日数 Then
                            If d予約情報 IsNot Nothing Then
                                b介護施設_空き = False
                            End If
                        End If
                        If i < iショート_空き日数 Then
                            If d予約情報 IsNot Nothing Then
                                bショート_空き = False
                            End If
                        End If
                    Next

                    If b介護施設_空き Then
                        o介護施設_空きベッド数 += 1
                    End If
                    If bショート_空き Then
                        oショート_空きベッド数 += 1
                    End If
                End With
            Next
        End Sub

        ''' <summary>
        ''' Builds floor choices for a combo box. Each entry pairs the display text "&lt;building
        ''' name&gt; &lt;floor&gt;階" with the value "&lt;建物情報&gt;&lt;Tab&gt;&lt;フロア&gt;", the same
        ''' form that 絞込み_フロア情報 is compared with in 表示用_Items. The two parts travel through
        ''' cSqlString joined by vbCr and are split apart again, so which entries come back and in
        ''' what order depends on cSqlString.List.
        ''' </summary>
        Public Shared Function Makeフロア情報リスト(ioリスト As List(Of Myビュー_日常業務デイ_施設系_Data)) As List(Of cComboData)
            Dim ret As New List(Of cComboData)

            Dim sql As New cSqlString
            For Each d部屋情報 In ioリスト
                With d部屋情報
                    sql.Add(c登録_NewType_部屋情報画面.Get建物名称(.建物情報) & " " & .フロア & "階" & vbCr & .建物情報 & vbTab & .フロア, True, "", ",", "")
                End With
            Next
            For Each ds In sql.List
                ' dA(0) is the display text and dA(1) the filter value.
                Dim dA = Split(ds, vbCr)
                ret.Add(New cComboData(dA(0), dA(1)))
            Next

            Return ret
        End Function

        ''' <summary>
        ''' i対象月_n日 を含むn月で開始終了する予約情報の日付List
        ''' 一ヶ月の間の予約情報を集めるイメージ
        ''' </summary>
        ''' <param name="i対象月_n日"></param>
        ''' <returns></returns>
        Public Function Make日付情報List(ByVal i対象月_n日 As DateTime) As List(Of cデータ_予約情報)
            ' Keeps a reservation when it starts in the month, ends in it, or starts on or before
            ' the 1st and ends on or after it. For March, a stay from 20 February to 5 April
            ' passes the third test, while one from 1 to 28 February fails all three and is
            ' skipped.
            Dim r = New List(Of cデータ_予約情報)
            Dim d1日 = FCLib.fc.d日付関係.月初(i対象月_n日)
            Dim d末日 = FCLib.fc.d日付関係.月末(d1日)
            For Each d予約情報 In 予約情報リスト
                With d予約情報
                    If d1日 <= .開始日 AndAlso .開始日 <= d末日 Then
                        'OK 開始日が該当月だった
                    ElseIf d1日 <= .終了日 AndAlso .終了日 <= d末日 Then
                        'OK 終了日が該当月だった
                    ElseIf .開始日 <= d1日 AndAlso d1日 <= .終了日 Then
                        'OK 該当月にすべてを含んでいる
                    Else
                        Continue For
                    End If
                    r.Add(d予約情報)
                End With
            Next

            Return r
        End Function
    End Class
    ''' <summary>
    ''' Raised by a double-click on an empty cell, with the index of the row in Items rather than in
    ''' the filtered list, and with the day of the month.
    ''' </summary>
    Public Event _Myビュー背景DoubleClick(行idx As Integer, 日付 As Integer)
    ''' <summary>
    ''' Raised by a double-click while a reservation is selected by the MouseDown that precedes it.
    ''' </summary>
    Public Event _My予約情報DoubleClick(sender As Myビュー_施設利用管理_空床管理, Selected予約スケジュール As cデータ_予約情報)

    Private mItems As List(Of Myビュー_日常業務デイ_施設系_Data)
    Public Property Items As List(Of Myビュー_日常業務デイ_施設系_Data)
        Get
            ' In the designer the control never holds rows.
            If fc._Isデザインモード() Then
                Return Nothing
            End If
            ' Created on first read, so callers can read Items before ever setting it.
            If mItems Is Nothing Then
                mItems = New List(Of Myビュー_日常業務デイ_施設系_Data)
            End If

            Return mItems
        End Get
        Set(Value As List(Of Myビュー_日常業務デイ_施設系_Data))
            If fc._Isデザインモード() Then
                Return
            End If
            If mItems Is Nothing Then
                mItems = New List(Of Myビュー_日常業務デイ_施設系_Data)
            End If

            ' Nothing leaves the current rows untouched.
            If Value Is Nothing Then
                Return
            End If

            ' A new list clears the clicked user and the selected reservation, so no selection
            ' from the previous rows survives.
            Click利用者 = ""
            Clickスケジュール = Nothing

            ' The scroll range is reset only when the row count changes; a new list with the same
            ' count keeps the current scroll position. The range is sized from the unfiltered
            ' count.
            If Value.Count <> mItems.Count Then
                mItems = New List(Of Myビュー_日常業務デイ_施設系_Data)

                'スクロールバーの設定
                With VScrollBar1
                    .Value = 0
                    .LargeChange = m表示部屋数
                    ' With 30 rows, Maximum is 29 and LargeChange is 22, so the highest reachable
                    ' Value is 29-22+1 = 8 and rows 8–29 fill the view. With 10 rows, Maximum 9 is
                    ' below 22 and the bar is disabled.
                    .Maximum = Math.Max(.Minimum, Value.Count - 1)
                    .Enabled = .LargeChange <= .Maximum
                End With

            End If
            ' The caller's list object itself is kept and sorted in place, so the caller sees the
            ' new order. Sorting puts rows of one building, floor and room next to each other,
            ' which the header painting relies on when it merges neighbouring rows.
            mItems = Value
            mItems.Sort(New sort部屋情報Data)

            表示用_Items = mItems
        End Set
    End Property
    ''' <summary>
    ''' Floor filter in the form "&lt;建物情報&gt;&lt;Tab&gt;&lt;フロア&gt;" as produced by Makeフロア情報リスト;
    ''' empty means all floors. None of these filter fields has any effect until 表示用_Items is
    ''' assigned again, for example by Refresh.
    ''' </summary>
    Public 絞込み_フロア情報 As String = ""
    ''' <summary>
    ''' Number of days from 対象日 a row must be free to stay visible; 0 turns this filter off.
    ''' </summary>
    Public 絞込み_期間 As Integer = 0

    ''' <summary>
    ''' When set, hides every bed of a room in which some bed is reserved on 対象日 for a different 性別.
    ''' </summary>
    Public 絞込み_性別 As 部屋情報_性別 = 部屋情報_性別.未設定
    ''' <summary>
    ''' YomiIndex that some user of the row's reservations must have for the row to stay visible; 0
    ''' turns this filter off.
    ''' </summary>
    Public 絞込み_よみ As Integer = 0

    Private m表示用_Items As List(Of Myビュー_日常業務デイ_施設系_Data)
    Public Property 表示用_Items As List(Of Myビュー_日常業務デイ_施設系_Data)
        Get
            If fc._Isデザインモード() Then
                Return Nothing
            End If

            Return m表示用_Items
        End Get
        Set(Value As List(Of Myビュー_日常業務デイ_施設系_Data))
            ' Nothing keeps the previous filtered list.
            If Value Is Nothing Then
                Return
            End If

            ' The filtered list is rebuilt from scratch each time, and rows are added in Value's
            ' order, so the sort done by Items carries over.
            m表示用_Items = New List(Of Myビュー_日常業務デイ_施設系_Data)
            For Each d部屋情報 In Value
                With d部屋情報


                    ' With every filter at its neutral value, all rows pass unchanged.
                    If "" = 絞込み_フロア情報 AndAlso
                        絞込み_期間 = 0 AndAlso
                        絞込み_性別 = 部屋情報_性別.未設定 AndAlso
                        絞込み_よみ = 0 Then

                        'すべて表示
                        m表示用_Items.Add(d部屋情報)
                        Continue For
                    End If
                    ' A row passes only if at least one of its reservations belongs to a user with
                    ' that YomiIndex; rows with no reservations are dropped.
                    If 0 < 絞込み_よみ Then
                        'よみ絞込みの場合
                        Dim s要約 = ""
                        Dim b存在 As Boolean = False
                        For Each d予約情報 In .予約情報リスト
                            Dim d利用者Data = mCashManager.Get利用者情報(d予約情報.FK_利用者)
                            If d利用者Data.YomiIndex = 絞込み_よみ Then
                                b存在 = True
                                Exit For
                            End If
                        Next
                        If Not b存在 Then
                            Continue For
                        End If
                    End If
                    If "" <> 絞込み_フロア情報 Then
                        '指定されたフロア情報と異なる場合は表示しない
                        If 絞込み_フロア情報 <> .建物情報 & vbTab & .フロア Then
                            Continue For
                        End If
                    End If


                    Dim b予約済みは表示しない = False

                    ' Keeps only rows with no reservation on any of the 絞込み_期間 days starting at
                    ' 対象日. With a value of 3 and 10 March, the 10th, 11th and 12th are checked,
                    ' and a stay covering the 11th hides the row.
                    If 絞込み_期間 > 0 Then
                        b予約済みは表示しない = True

                        For i = 0 To 絞込み_期間 - 1
                            Dim d対象日 = DateAdd(DateInterval.Day, i, 対象日)
                            ' A one-row list limits Get予約情報 to this row, even if another row
                            ' shares its code.
                            Dim dリスト = New List(Of Myビュー_日常業務デイ_施設系_Data)
                            dリスト.Add(d部屋情報)

                            If .Get予約情報(dリスト, .コード, d対象日) IsNot Nothing Then
                                b予約済みは表示しない = False
                                Exit For
                            End If
                        Next
                        If Not b予約済みは表示しない Then
                            Continue For
                        End If
                    End If

                    ' The flag is reused here, so it is reset before the 性別 test.
                    b予約済みは表示しない = False
                    ' Scans every bed in the unfiltered Value that shares building, floor and room
                    ' with this one, including itself; a reservation on 対象日 with a 性別 other than
                    ' the filter hides the row. With filter 女, a room whose other bed is reserved
                    ' for 男 that day hides both beds, while beds with no reservation that day
                    ' decide nothing.
                    If 絞込み_性別 <> 部屋情報_性別.未設定 Then
                        Dim n西暦YMD = FCLib.fc.d日付関係.日付D_Int(対象日)
                        b予約済みは表示しない = True
                        For Each d対象 In Value
                            If .建物情報 = d対象.建物情報 AndAlso
                                .フロア = d対象.フロア AndAlso
                                .部屋 = d対象.部屋 Then
                                Dim d予約存在リスト = New List(Of Myビュー_日常業務デイ_施設系_Data)
                                d予約存在リスト.Add(d対象)

                                Dim d予約がある = d予約存在リスト(0).Get予約情報(d予約存在リスト, d予約存在リスト(0).コード, 対象日)
                                If Not (d予約がある Is Nothing) Then
                                    If (d予約がある.en性別) <> 絞込み_性別 Then
                                        b予約済みは表示しない = False
                                        Exit For
                                    End If
                                ElseIf (d予約がある Is Nothing) Then
                                    Continue For
                                End If
                            End If
                        Next
                        If Not b予約済みは表示しない Then
                            Continue For
                        End If

                    End If

                    '表示対象
                    m表示用_Items.Add(d部屋情報)
                End With
            Next
        End Set
    End Property

    ''' <summary>
    ''' Re-runs the filters over Items, then repaints the day header, the bed headers and the
    ''' schedule. Call it after changing any 絞込み field, 対象日 or the reservations.
    ''' </summary>
    Public Overloads Sub Refresh()
        表示用_Items = Items


        picゲージ.Refresh()
        pic見出し1.Refresh()
        picスケジュール1.Refresh()
    End Sub


    Private m対象日 As DateTime
    Public Property 対象日() As DateTime
        Get
            Return m対象日
        End Get
        Set(Value As DateTime)
            ' The value is re-parsed through 西暦YMD and DateJp.CDate, so the stored date holds only
            ' what 西暦YMD keeps. It must be stored before Set時間軸 runs, because Set時間軸 compares
            ' against 対象日. No repaint happens here.
            m対象日 = DateJp.CDate(fc.d日付関係.西暦YMD(Value))

            ' The time marker is always placed for today's date and time, not for the new value,
            ' and is hidden when the shown month is not today's month.
            Set時間軸(fc.d日付関係.当日(False))
        End Set
    End Property
    Private mビュー_開始時間 As Integer = 0
    Public ReadOnly Property _Myビュー開始時間() As Integer
        Get
            Return mビュー_開始時間
        End Get
    End Property

    ''' <summary>
    ''' Pixels per day column, pixels per bed row, and the number of bed rows visible at once; the
    ''' layout in New and every hit test derive from these three.
    ''' </summary>
    Private mDayWidth As Integer = 0
    Private mDayHeight As Integer = 17
    Private m表示部屋数 As Integer = 22


    ''' <summary>
    ''' Reservation picked by the last MouseDown on the schedule. It is drawn with a blue outline
    ''' and decides which event a double-click raises.
    ''' </summary>
    Private mSelectedスケジュール As cデータ_予約情報
    Public Property Clickスケジュール As cデータ_予約情報
        Get
            Return mSelectedスケジュール
        End Get
        Set(Value As cデータ_予約情報)
            mSelectedスケジュール = Value
        End Set
    End Property

    Private mSelected利用者 As String
    Public Property Click利用者 As String
        Get
            Return mSelected利用者
        End Get
        Set(Value As String)
            mSelected利用者 = Value
        End Set
    End Property


    ''' <summary>
    ''' In the designer every colour property returns White; at run time the floor cells use fixed
    ''' greys.
    ''' </summary>
    Public ReadOnly Property Colorフロア文字色() As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Color.Black
        End Get
    End Property
    Public ReadOnly Property Colorフロア表面色() As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Color.FromArgb(230, 230, 230)
        End Get
    End Property

    Public ReadOnly Property Colorフロア明影色() As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Color.FromArgb(255, 255, 255)
        End Get
    End Property

    Public ReadOnly Property Colorフロア暗影色() As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Color.FromArgb(153, 153, 153)
        End Get
    End Property
    ''' <summary>
    ''' Default property, so the control can be indexed by a 性別 to get this colour; the argument
    ''' does not change the result.
    ''' </summary>
    Default Public ReadOnly Property Color部屋文字色(性別 As 部屋情報_性別) As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Color.Black
        End Get
    End Property

    Public ReadOnly Property Color部屋表面色(性別 As 部屋情報_性別) As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            ' Read from section V4空床管理 of color.ini under a key ending in the enum member name,
            ' for example 部屋表面色_女; an empty value falls back to the built-in "R,G,B" text.
            Dim s色 = PropIni.GetString("V4空床管理", "部屋表面色_" & 性別.ToString, "color.ini")
            If "" = s色 Then
                s色 = "164,203,247"
            End If
            Return PropIni.ToRGB(s色, 255)
        End Get
    End Property

    Public ReadOnly Property Color部屋明影色(性別 As 部屋情報_性別) As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s色 = PropIni.GetString("V4空床管理", "部屋明影色_" & 性別.ToString, "color.ini")
            If "" = s色 Then
                s色 = "205,253,255"
            End If
            Return PropIni.ToRGB(s色, 255)
        End Get
    End Property

    Public ReadOnly Property Color部屋暗影色(性別 As 部屋情報_性別) As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s色 = PropIni.GetString("V4空床管理", "部屋暗影色_" & 性別.ToString, "color.ini")
            If "" = s色 Then
                s色 = "123,152,185"
            End If
            Return PropIni.ToRGB(s色, 255)
        End Get
    End Property
    Public ReadOnly Property Colorベッド文字色() As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Color.Black
        End Get
    End Property
    Public ReadOnly Property Colorベッド表面色() As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            ' Bed cells share the floor colours.
            Return Colorフロア表面色
        End Get
    End Property

    Public ReadOnly Property Colorベッド明影色() As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Colorフロア明影色
        End Get
    End Property

    Public ReadOnly Property Colorベッド暗影色() As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Colorフロア暗影色
        End Get
    End Property


    ''' <summary>
    ''' Text is black whatever the arguments are.
    ''' </summary>
    Public Function Colorスケジュール文字色(is予約確定 As Boolean, 性別 As 部屋情報_性別) As Color
        Return Color.Black
    End Function

    Public Function Colorスケジュール表面色(is予約確定 As Boolean, 性別 As 部屋情報_性別) As Color
        Dim s色 As String
        Dim s見出し = "スケジュール"
        ' Unconfirmed reservations read keys starting with 予約中 instead of スケジュール, for example
        ' 予約中表面色_男, so the two states can be coloured apart in color.ini; with no entry, both fall
        ' back to the same default.
        If Not is予約確定 Then
            s見出し = "予約中"
        End If
        s色 = PropIni.GetString("V4空床管理", s見出し & "表面色_" & 性別.ToString, "color.ini")
        If "" = s色 Then
            s色 = "164,203,247"
        End If
        Return PropIni.ToRGB(s色, 255)
    End Function

    ''' <summary>
    ''' Same lookup as Colorスケジュール表面色, using the 明影色 key.
    ''' </summary>
    Public Function Colorスケジュール明影色(is予約確定 As Boolean, 性別 As 部屋情報_性別) As Color
        Dim s色 As String
        Dim s見出し = "スケジュール"
        If Not is予約確定 Then
            s見出し = "予約中"
        End If
        s色 = PropIni.GetString("V4空床管理", s見出し & "明影色_" & 性別.ToString, "color.ini")
        If "" = s色 Then
            s色 = "205,253,255"
        End If
        Return PropIni.ToRGB(s色, 255)
    End Function

    ''' <summary>
    ''' Same lookup as Colorスケジュール表面色, using the 暗影色 key.
    ''' </summary>
    Public Function Colorスケジュール暗影色(is予約確定 As Boolean, 性別 As 部屋情報_性別) As Color
        Dim s色 As String
        Dim s見出し = "スケジュール"
        If Not is予約確定 Then
            s見出し = "予約中"
        End If
        s色 = PropIni.GetString("V4空床管理", s見出し & "暗影色_" & 性別.ToString, "color.ini")
        If "" = s色 Then
            s色 = "123,152,185"
        End If
        Return PropIni.ToRGB(s色, 255)
    End Function

    ''' <summary>
    ''' Lays out the child controls from the day width, row height and row count, then sets 対象日
    ''' last, so that Set時間軸 places the marker relative to picスケジュール1 once it has been positioned.
    ''' </summary>
    Public Sub New()

        Me.InitializeComponent()

        '間隔
        m1日当りのドット数 = 21

        mDayWidth = m1日当りのドット数

        '---------------------------

        '全体

        Dim m全体Height As Integer
        Dim m全体Width As Integer
        Dim m見出し_時間軸1Width As Integer = 245 '時間軸&空床見出しWIDTH
        ' The width is 31 day columns plus the 245-pixel header plus the scroll bar: 21*31 = 651,
        ' so with a bar 17 pixels wide the control is 913 pixels wide.
        m全体Width = mDayWidth * 31 + m見出し_時間軸1Width + VScrollBar1.Width

        With picゲージ
            .Left = 0
            .Width = m全体Width
            .Top = 0
            .Height = 38
            .BackColor = Color.FromArgb(215, 215, 215)
        End With

        ' 22 rows of 17 pixels plus the 38-pixel day header gives a height of 412.
        m全体Height = mDayHeight * m表示部屋数 + picゲージ.Height
        With Me
            .Width = m全体Width
            .Height = m全体Height
            .BackColor = Color.FromArgb(215, 215, 215)
        End With

        With Panel1
            .Left = 0
            .Width = m全体Width
            .Top = picゲージ.Height
            .Height = m全体Height - .Top
            .BackColor = Color.FromArgb(215, 215, 215)
        End With

        With pic見出し1
            .Left = 0
            .Top = 0
            .Height = Panel1.Height
            .Width = m見出し_時間軸1Width
            .BackColor = Color.FromArgb(215, 215, 215)
        End With

        With picスケジュール1
            .Left = pic見出し1.Width
            .Top = pic見出し1.Top
            ' What remains after the header and the scroll bar is 651 pixels, exactly 31 day
            ' columns.
            .Width = m全体Width - .Left - VScrollBar1.Width
            .Height = pic見出し1.Height
        End With

        With VScrollBar1
            .Left = Panel1.Width - VScrollBar1.Width
            .Top = pic見出し1.Top
            .Height = picスケジュール1.Height
            .Value = 0
            .Minimum = 0
            ' Only a starting value; the Items setter replaces LargeChange with the full visible
            ' row count and enables the bar when there are enough rows.
            .LargeChange = Fix(m表示部屋数 / 2)
            .SmallChange = 1
            .Enabled = False
        End With

        ' The designer shows the current time; at run time the month comes from fc.d日付関係.当日.
        If fc._Isデザインモード() Then
            対象日 = Now
        Else
            対象日 = fc.d日付関係.当日(False)
        End If
    End Sub

    Private Sub Myビュー_日常業務デイ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Draws the day numbers and weekday initials for each day of 対象日's month, offset by
    ''' picスケジュール1.Left so the labels line up with the columns below.
    ''' </summary>
    Private Sub picゲージ_Paint(sender As Object, e As PaintEventArgs) Handles picゲージ.Paint
        Dim g描画先 = e.Graphics

        Dim x座標 = 0
        Dim y座標 = 7

        Dim d対象月初 = 対象日
        For n日 = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.月末(d対象月初))
            Dim d指定日 = n日
            ' Label anchor is the column start plus Fix(11/2)+3 = 8; for day 1 with a 245-pixel
            ' header, x is 253 and the number is drawn from 248.
            x座標 = picスケジュール1.Left + (n日 - 1) * (mDayWidth) + Fix((mDayWidth - 10) / 2) + 3
            Dim d背景色 = System.Drawing.Color.White

            ' The hovered day is filled white; 対象日's day is filled light grey unless it is also
            ' the hovered day.
            If n日 = mEvent日付 OrElse n日 = fc.d日付関係.日付D_Int(d対象月初) Then
                If n日 <> mEvent日付 Then
                    d背景色 = System.Drawing.Color.FromArgb(240, 240, 240)
                End If

                Dim x As Integer = picスケジュール1.Left + (n日 - 1) * (mDayWidth)
                fc.gグラフィック関係.draw四角形_塗りつぶし(g描画先, x, 4, x + mDayWidth - 1, picゲージ.Height - 1, d背景色, d背景色, 1)

            End If

            Dim s日付文字列 As String = " " & d指定日
            Dim color As Color

            color = Color.Black

            ' Keeps the last two characters of the space-padded number, so " 5" stays " 5" and "
            ' 12" becomes "12", which right-aligns both.
            fc.gグラフィック関係.draw文字列(g描画先, x座標 - 5, y座標, Mid(s日付文字列, Len(s日付文字列) - 2 + 1), color)

            color = Color.Black
            ' Only the first character of the weekday name is shown; 土 is drawn blue and 日 dark
            ' red.
            Dim s曜日 = Mid(fc.d日付関係.曜日_String(DateSerial(Year(d対象月初), Month(d対象月初), n日)), 1, 1)
            If s曜日 = "土" Then
                color = Color.Blue
            ElseIf s曜日 = "日" Then
                color = Color.FromArgb(192, 0, 0)
            End If

            Dim x微調整 = 0
            ' Single-digit days move the weekday 2 pixels right, under the narrower number.
            If n日 < 10 Then
                x微調整 = 2
            End If

            fc.gグラフィック関係.draw文字列(g描画先, x座標 - 5 + x微調整, y座標 + 14, s曜日, color)

        Next
    End Sub
    Private Sub pic部屋1_MouseLeave(sender As Object, e As EventArgs)
        ToolTip1.Hide(pic見出し1)
    End Sub
    Private m部屋ToolTipX As Integer = 0
    Private m部屋ToolTipY As Integer = 0
    ''' <summary>
    ''' Shows a tooltip with the bed name for the row under the pointer, only to the right of the
    ''' floor and room columns. That boundary uses m見出し_部屋Width, which starts at 80 and becomes 120
    ''' once a room cell has been painted, so after the first paint the tooltip begins at x 171.
    ''' </summary>
    Private Sub pic部屋1_MouseMove(sender As Object, e As MouseEventArgs) Handles pic見出し1.MouseMove
        ' Fix of the pixel division gives the visible row (y 40 / 17 = 2.35 → row 2), which is
        ' then shifted by the scroll position.
        Dim i見出し行 = Fix(e.Y / mDayHeight)
        Dim i部屋リスト行 = VScrollBar1.Value + i見出し行
        If 表示用_Items Is Nothing OrElse 0 > i部屋リスト行 OrElse i部屋リスト行 >= 表示用_Items.Count Then

            GoTo hide
        End If
        If e.X <= (m見出し_フロアWidth + m見出し_部屋Width) Then
            GoTo hide
        End If

        pic見出し1.Focus()
        ' Repeated events at the same point do not show the tooltip again.
        If e.X = m部屋ToolTipX AndAlso e.Y = m部屋ToolTipY Then
            Exit Sub
        End If
        m部屋ToolTipX = e.X
        m部屋ToolTipY = e.Y

        Dim s部屋名 As String = ""

        With 表示用_Items(i部屋リスト行)
            s部屋名 = .ベッド名称
        End With

        ToolTip1.Show(s部屋名, pic見出し1, e.X + 5, e.Y + 10)
        Exit Sub
hide:
        ' Resetting X alone makes the next move count as a new point.
        m部屋ToolTipX = 0
        ToolTip1.Hide(pic見出し1)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Paints the header in four passes over the visible rows: merged floor cells, merged room
    ''' cells, one bed-name cell per row, and blank cells for rows past the end of the list. The
    ''' first three passes run one step past the last visible row, so the cell still open at the end
    ''' gets drawn.
    ''' </summary>
    Private Sub pic部屋1_Paint(sender As Object, e As PaintEventArgs) Handles pic見出し1.Paint
        If fc._Isデザインモード() Then
            Return
        End If

        If 表示用_Items Is Nothing Then
            Return
        End If

        Dim g描画先 = e.Graphics

        Dim m見出しWidth = 75

        Dim m行HEIGHT = 0
        Dim d部屋 = "" & vbTab
        Dim d行cnt = 0
        Dim d前回部屋情報性別 As 部屋情報_性別 = 部屋情報_性別.未設定

        Dim fnt = New Font("ＭＳ ゴシック", 9, FontStyle.Regular)

        Dim dフロア = "" & vbTab
        ' Floor pass: consecutive rows with the same building and floor merge into one cell, drawn
        ' when the next floor starts or the rows run out. For rows A, A, B it skips rows 0 and 1
        ' while the height grows to 34, draws A from 0 to 33 at row 2, then draws B from 33 to 50.
        ' The lone Tab in dフロア marks that no floor has been seen yet.
        For i表示行 = 0 To m表示部屋数
            Dim i部屋情報 = VScrollBar1.Value + i表示行
            If i表示行 = m表示部屋数 OrElse
                表示用_Items.Count <= i部屋情報 Then
                '該当部屋なし
            ElseIf "" & vbTab = dフロア OrElse
                dフロア = 表示用_Items(i部屋情報).建物情報 & vbTab & 表示用_Items(i部屋情報).フロア Then
                GoTo skipフロア
            End If

            Dim d情報 = New g3D_Data
            d情報.Isグラデーション = False
            d情報.表面色 = Colorフロア表面色
            d情報.明影色 = Colorフロア明影色
            d情報.暗影色 = Colorフロア暗影色
            d情報.文字フォント = fnt
            d情報.文字色 = Colorフロア文字色
            d情報.文字表示位置 = 表示位置.左中

            Dim aフロア As String() = Split(dフロア, vbTab)
            d情報.文字列 = c登録_NewType_部屋情報画面.Get建物名称(aフロア(0)) & "" & aフロア(1) & "階"

            ' Each cell starts one pixel above its first row, so neighbouring floor cells share a
            ' border line.
            fc.gグラフィック関係.draw3Dボタン(g描画先, 0, Math.Max(0, m行HEIGHT - 1), m見出し_フロアWidth + 0, m行HEIGHT + d行cnt - 1, d情報)

            m行HEIGHT = i表示行 * mDayHeight - 0
            d行cnt = 0

skipフロア:
            If i表示行 = m表示部屋数 OrElse
                表示用_Items.Count <= i部屋情報 Then
                Exit For
            End If
            dフロア = 表示用_Items(i部屋情報).建物情報 & vbTab & 表示用_Items(i部屋情報).フロア

            d行cnt += mDayHeight

        Next


        ' Room pass: rows merge in the same way by building, floor and room, and each room cell is
        ' coloured by the 性別 collected from its beds.
        d部屋 = "" & vbTab
        Dim dベッド名称 = "" & vbTab
        m行HEIGHT = 0
        d行cnt = 0
        d前回部屋情報性別 = 部屋情報_性別.未設定
        For i表示行 = 0 To m表示部屋数
            Dim i部屋情報 = VScrollBar1.Value + i表示行
            If i表示行 = m表示部屋数 OrElse
                表示用_Items.Count <= i部屋情報 Then
                '該当部屋情報は存在しない
            ElseIf "" & vbTab = d部屋 OrElse
                d部屋 = 表示用_Items(i部屋情報).建物情報 & vbTab & 表示用_Items(i部屋情報).フロア & vbTab & 表示用_Items(i部屋情報).部屋 Then
                GoTo skip
            End If

            If 0 < d行cnt Then
                ' A room with no reservation found is coloured as 男.
                If d前回部屋情報性別 = 部屋情報_性別.未設定 Then
                    d前回部屋情報性別 = 部屋情報_性別.男
                End If
                Dim d情報 = New g3D_Data
                d情報.Isグラデーション = False
                d情報.表面色 = Color部屋表面色(d前回部屋情報性別)
                d情報.明影色 = Color部屋明影色(d前回部屋情報性別)
                d情報.暗影色 = Color部屋暗影色(d前回部屋情報性別)
                d情報.文字フォント = fnt
                d情報.文字色 = Color部屋文字色(d前回部屋情報性別)
                d情報.文字表示位置 = 表示位置.中央
                ' dベッド名称 holds the row's 部屋 value here, cut to 16 half-width characters.
                d情報.文字列 = " " & fc.s文字関係.Mid_半角文字数指定(dベッド名称, 16, False)

                ' Widens the room column; the bed column and the tooltip boundary in
                ' pic部屋1_MouseMove read this field after the change.
                m見出し_部屋Width = 120

                fc.gグラフィック関係.draw3Dボタン(g描画先, m見出し_フロアWidth + 1, m行HEIGHT, m見出し_フロアWidth + m見出し_部屋Width + 0, m行HEIGHT + d行cnt - 1, d情報)

            End If
            m行HEIGHT = i表示行 * mDayHeight
            d行cnt = 0
            ' ベッドリストを作成する

            d前回部屋情報性別 = 部屋情報_性別.未設定
skip:
            If i表示行 = m表示部屋数 OrElse
                表示用_Items.Count <= i部屋情報 Then
                Exit For
            End If
            Dim リスト = New List(Of Myビュー_日常業務デイ_施設系_Data)
            リスト.Add(表示用_Items(i部屋情報))

            ' While the 性別 is still unknown, the first reservation found on days 1–31 of the month
            ' decides it. DateSerial rolls days past the month end into the next month (31 April
            ' becomes 1 May), so for short months the first days of the next month are also
            ' checked.
            If d前回部屋情報性別 = 部屋情報_性別.未設定 Then
                '月単位
                For 当月_n日 = 1 To 31
                    Dim d予約日 = DateSerial(Year(対象日), Month(対象日), 当月_n日)

                    Dim d予約情報 = リスト(0).Get予約情報(リスト, リスト(0).コード, d予約日)
                    If d予約情報 IsNot Nothing Then
                        d前回部屋情報性別 = d予約情報.en性別
                        Exit For
                    End If
                Next
            End If
            ' A room taken as 女 or 脱衣所 falls back to 男 colouring as soon as one of this bed's
            ' reservations in the scan has another 性別; once a room is 男, later beds are not
            ' checked.
            If d前回部屋情報性別 = 部屋情報_性別.女 Then
                '月単位
                For 当月_n日 = 1 To 31
                    Dim d予約日 = DateSerial(Year(対象日), Month(対象日), 当月_n日)

                    Dim d予約情報 = リスト(0).Get予約情報(リスト, リスト(0).コード, d予約日)
                    If d予約情報 IsNot Nothing AndAlso
                        d予約情報.en性別 <> 部屋情報_性別.女 Then
                        d前回部屋情報性別 = 部屋情報_性別.男
                        Exit For
                    End If
                Next
            ElseIf d前回部屋情報性別 = 部屋情報_性別.脱衣所 Then
                '月単位
                For 当月_n日 = 1 To 31
                    Dim d予約日 = DateSerial(Year(対象日), Month(対象日), 当月_n日)

                    Dim d予約情報 = リスト(0).Get予約情報(リスト, リスト(0).コード, d予約日)
                    If d予約情報 IsNot Nothing AndAlso
                        d予約情報.en性別 <> 部屋情報_性別.脱衣所 Then
                        d前回部屋情報性別 = 部屋情報_性別.男
                        Exit For
                    End If
                Next
            End If

            d部屋 = 表示用_Items(i部屋情報).建物情報 & vbTab & 表示用_Items(i部屋情報).フロア & vbTab & 表示用_Items(i部屋情報).部屋
            dベッド名称 = 表示用_Items(i部屋情報).部屋
            d行cnt += mDayHeight
        Next

        '名称
        dベッド名称 = "" & vbTab
        ' Bed pass: every row gets its own cell 75 pixels wide, drawn on the following step for
        ' the previous row.
        m行HEIGHT = 0
        d行cnt = 0

        For i表示行 = 0 To m表示部屋数
            Dim i部屋情報 = VScrollBar1.Value + i表示行

            If 0 < d行cnt Then
                Dim d情報 = New g3D_Data
                d情報.Isグラデーション = False
                d情報.表面色 = Colorベッド表面色

                ' i部屋情報 - 1 is the row being drawn, so the bed cell of the hovered row is tinted
                ' AliceBlue.
                If i部屋情報 - 1 = mEvent行Idx Then
                    d情報.表面色 = Color.AliceBlue
                End If

                d情報.明影色 = Colorベッド明影色
                d情報.暗影色 = Colorベッド暗影色
                d情報.文字フォント = fnt
                d情報.文字色 = Colorベッド文字色
                d情報.文字表示位置 = 表示位置.左中
                d情報.文字列 = dベッド名称
                fc.gグラフィック関係.draw3Dボタン(g描画先, m見出し_フロアWidth + m見出し_部屋Width + 1, m行HEIGHT, m見出し_フロアWidth + m見出し_部屋Width + m見出しWidth - 1, m行HEIGHT + d行cnt - 1, d情報)

            End If
            m行HEIGHT = i表示行 * mDayHeight
            d行cnt = 0

            If i表示行 = m表示部屋数 OrElse
                表示用_Items.Count <= i部屋情報 Then
                Exit For
            End If
            ' Names are cut to 11 half-width characters.
            dベッド名称 = fc.s文字関係.Mid_半角文字数指定(表示用_Items(i部屋情報).ベッド名称, 11, True)
            d行cnt += mDayHeight
        Next

        ' Rows beyond the end of the list get flat blank cells that cover the whole header width.
        For i表示行 = 0 To m表示部屋数 - 1
            Dim i部屋情報 = VScrollBar1.Value + i表示行
            If 表示用_Items.Count <= i部屋情報 Then

                Dim d情報 = New g3D_Data
                d情報.Isグラデーション = False
                d情報.表面色 = Colorベッド表面色
                d情報.明影色 = Colorベッド表面色
                d情報.暗影色 = Color.FromArgb(153, 153, 153)
                d情報.文字フォント = fnt
                d情報.文字色 = Colorベッド表面色
                d情報.文字表示位置 = 表示位置.左中
                d情報.文字列 = ""

                fc.gグラフィック関係.draw3Dボタン(g描画先, 0, mDayHeight * i表示行 + 0, pic見出し1.Width - 1, mDayHeight * i表示行 + mDayHeight - 1, d情報)

            End If
        Next

        ' The font is created for each paint and released here.
        fnt.Dispose()
    End Sub

    ''' <summary>
    ''' When a reservation was selected by the preceding MouseDown, reports that reservation.
    ''' Otherwise, for a valid hovered row and a day within the month, reports the cell as a place
    ''' for a new entry. The filtered row is mapped back to its index in Items by Equals, which for
    ''' this class, having no Equals override, means the same object.
    ''' </summary>
    Private Sub picスケジュール1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles picスケジュール1.MouseDoubleClick
        Dim i見出し行 = Fix(e.Y / mDayHeight)
        Dim i部屋リスト行 = VScrollBar1.Value + i見出し行

        If mSelectedスケジュール IsNot Nothing Then
            '予約確認をする
            RaiseEvent _My予約情報DoubleClick(Me, mSelectedスケジュール)
        Else

            If 表示用_Items IsNot Nothing AndAlso 0 <= mEvent行Idx AndAlso mEvent行Idx < 表示用_Items.Count Then
                ' Columns for days the month lacks are refused; in a 30-day month a double-click
                ' on column 31 raises nothing.
                If mEvent日付 <= fc.d日付関係.日付D_Int(fc.d日付関係.月末(対象日)) Then
                    '新規追加
                    For i行index = 0 To Items.Count - 1
                        If 表示用_Items(mEvent行Idx).Equals(Items(i行index)) Then

                            RaiseEvent _Myビュー背景DoubleClick(i行index, mEvent日付)
                            Exit For
                        End If
                    Next

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving the schedule clears the hover state (day 0, row -1) and repaints the day header and
    ''' bed headers, so their highlights disappear.
    ''' </summary>
    Private Sub picスケジュール1_MouseLeave(sender As Object, e As EventArgs) Handles picスケジュール1.MouseLeave
        ToolTip1.Hide(picスケジュール1)

        mEvent日付 = 0
        mEvent行Idx = -1
        picゲージ.Refresh()
        pic見出し1.Refresh()
    End Sub

    ''' <summary>
    ''' Selects the first reservation under the pointer, or clears the selection on an empty spot,
    ''' then repaints so the blue outline follows.
    ''' </summary>
    Private Sub picスケジュール1_MouseDown(sender As Object, e As MouseEventArgs) Handles picスケジュール1.MouseDown
        mSelected利用者 = ""
        pic見出し1.Refresh()

        Dim リスト = find(e.X, e.Y)
        mSelectedスケジュール = Nothing
        If 0 < リスト.Count Then
            mSelectedスケジュール = リスト(0)
        End If
        picスケジュール1.Refresh()
    End Sub
    ''' <summary>
    ''' Tracks the hovered cell and shows a tooltip for up to two reservations under the pointer.
    ''' </summary>
    Private Sub picスケジュール1_MouseMove(sender As Object, e As MouseEventArgs) Handles picスケジュール1.MouseMove
        Dim i見出し行 = Fix(e.Y / mDayHeight)
        Dim i部屋リスト行 = VScrollBar1.Value + i見出し行

        ' x 50 / 21 = 2.38 gives column 2, which is day 3.
        Dim d日付 = Fix(e.X / mDayWidth) + 1
        ' The headers are repainted only when the hovered cell changes.
        If d日付 <> mEvent日付 OrElse
            i部屋リスト行 <> mEvent行Idx Then

            mEvent日付 = d日付
            mEvent行Idx = i部屋リスト行

            picゲージ.Refresh()
            pic見出し1.Refresh()
        End If

        If 表示用_Items Is Nothing OrElse 0 > i部屋リスト行 OrElse
            i部屋リスト行 >= 表示用_Items.Count Then
            ToolTip1.Hide(picスケジュール1)
            Exit Sub
        End If
        picスケジュール1.Focus()

        Dim リスト = find(e.X, e.Y)

        '表示しない
        If 0 = リスト.Count Then
            ToolTip1.Hide(picスケジュール1)
            Exit Sub
        End If

        If e.X = mスケジュールToolTipX AndAlso e.Y = mスケジュールToolTipY Then
            '表示済み
            Exit Sub

        End If
        mスケジュールToolTipX = e.X
        mスケジュールToolTipY = e.Y


        '----------
        '表示する

        Dim d予約情報1 As cデータ_予約情報
        Dim d予約情報2 As cデータ_予約情報

        Dim s予約情報 As String = ""
        Dim s迎 As String = ""
        Dim s送 As String = ""


        ' When two reservations meet in this column, the one listed first is list(1) if list(0)
        ' ends after list(1) starts, otherwise list(0). For list(0) from the 10th to the 20th and
        ' list(1) from the 1st to the 10th, list(1) comes first; for list(0) 1st–10th and list(1)
        ' 10th–20th, list(0) comes first.
        d予約情報1 = リスト(0)
        d予約情報2 = リスト(0)

        If 1 < リスト.Count Then
            d予約情報1 = リスト(1)
            If d予約情報2.終了日 > d予約情報1.開始日 Then
                d予約情報2 = リスト(1)
                d予約情報1 = リスト(0)
            End If
        End If

        With d予約情報2
            ' 送迎区分 adds (迎) after the start date and (送) after the end date; 送迎 adds both.
            If .en送迎区分 = 送迎加算_タイプ.迎 OrElse
                .en送迎区分 = 送迎加算_タイプ.送迎 Then
                s迎 = "(迎)"
            End If
            If .en送迎区分 = 送迎加算_タイプ.送 OrElse
                .en送迎区分 = 送迎加算_タイプ.送迎 Then
                s送 = "(送)"
            End If

            Dim s終了日 = "(無期限)"
            ' The fixed end value used in the code for stays with no end is shown as (無期限) instead
            ' of a date.
            If .終了日 <> (New DateTime(2099, 12, 31, 0, 0, 0)) Then
                s終了日 = fc.d日付関係.和暦YMD(.終了日, False)
            End If
            s予約情報 = s予約情報 & .利用者名 & " " & fc.d日付関係.和暦YMD(.開始日, False) & s迎 & "～" & s終了日 & s送

            ' Room-change origin and destination are shown only for the reservation listed first.
            If "" <> ._p転室元_部屋ベッド情報 Then
                s予約情報 = s予約情報 & vbCr
                s予約情報 = s予約情報 & "転室【" & ._p転室元_部屋ベッド情報 & "】から"

            End If
            If "" <> ._p転室先_部屋ベッド情報 Then
                s予約情報 = s予約情報 & vbCr
                s予約情報 = s予約情報 & "転室【" & ._p転室先_部屋ベッド情報 & "】へ"
            End If
        End With

        ' The second reservation gets its own line, with its 送迎 marks worked out again.
        If 1 < リスト.Count Then
            With d予約情報1
                s迎 = ""
                s送 = ""
                If .en送迎区分 = 送迎加算_タイプ.迎 OrElse
                    .en送迎区分 = 送迎加算_タイプ.送迎 Then
                    s迎 = "(迎)"
                End If
                If .en送迎区分 = 送迎加算_タイプ.送 OrElse
                    .en送迎区分 = 送迎加算_タイプ.送迎 Then
                    s送 = "(送)"
                End If
                s予約情報 = s予約情報 & vbCr

                Dim s終了日 = "(無期限)"
                If .終了日 <> (New DateTime(2099, 12, 31, 0, 0, 0)) Then
                    s終了日 = fc.d日付関係.和暦YMD(.終了日, False)
                End If
                s予約情報 = s予約情報 & .利用者名 & " " & fc.d日付関係.和暦YMD(.開始日, False) & s迎 & "～" & s終了日 & s送
            End With
        End If

        ToolTip1.Show(s予約情報, picスケジュール1, e.X + 5, e.Y + 10)
    End Sub
    ''' <summary>
    ''' Returns the reservations of the row under y whose bar spans x, using the same geometry as
    ''' painting. A bar covers x from left to left+width inclusive, which is all 21 pixels of its
    ''' last day, so a stay ending on a day and one starting on it both match in that day's column;
    ''' the paint handler uses this to detect shared days. Reservations outside the month get -1 for
    ''' left and width, a range no x falls in.
    ''' </summary>
    Private Function find(x As Integer, y As Integer) As List(Of cデータ_予約情報)
        Dim リスト = New List(Of cデータ_予約情報)
        Dim i見出し行 = Fix(y / mDayHeight)
        Dim i部屋リスト行 = VScrollBar1.Value + i見出し行

        If 表示用_Items IsNot Nothing AndAlso i部屋リスト行 < 表示用_Items.Count Then
            With 表示用_Items(i部屋リスト行)
                For Each d予約情報 In .予約情報リスト
                    With d予約情報
                        Dim nl As Integer = 0
                        Dim nw As Integer = 0
                        Call calc日付To座標Left_Width(.開始日, .終了日, nl, nw)
                        If nl <= x AndAlso x <= nl + nw Then

                            リスト.Add(d予約情報)
                        End If
                    End With
                Next
            End With
        End If
        Return リスト

    End Function
    ''' <summary>
    ''' Draws the grid of 31 days by m表示部屋数 rows, then, for each visible row, the bars of its
    ''' reservations that touch 対象日's month.
    ''' </summary>
    Private Sub picスケジュール1_Paint(sender As Object, e As PaintEventArgs) Handles picスケジュール1.Paint
        If fc._Isデザインモード() Then
            Return
        End If

        Dim g描画先 = e.Graphics

        Dim base3D = New g3D_Data
        base3D.Isグラデーション = False
        base3D.表面色 = Color.FromArgb(230, 230, 230)
        base3D.明影色 = Color.White
        base3D.暗影色 = Color.FromArgb(153, 153, 153)
        fc.gグラフィック関係.draw3D矩形(g描画先, 0, 0, picスケジュール1.Width - 1, picスケジュール1.Height - 1, base3D)

        'picスケジュール背景描画
        Dim y座標 As Integer
        ' Each grid line is a light line at a multiple of 17 or 21 with a dark line one pixel
        ' before it, and the crossing points are repainted in the surface colour.
        For y座標固定 = 1 To m表示部屋数
            y座標 = y座標固定 * mDayHeight
            fc.gグラフィック関係.draw直線(g描画先, 0, y座標, picスケジュール1.Width - 1 - 1, y座標, base3D.明影色, 1)
        Next

        Dim x座標 As Integer
        For x座標固定 = 1 To 31
            x座標 = x座標固定 * mDayWidth
            fc.gグラフィック関係.draw直線(g描画先, x座標, 0, x座標, picスケジュール1.Height - 1 - 1, base3D.明影色, 1)
        Next
        For y座標固定 = 1 To m表示部屋数
            y座標 = y座標固定 * mDayHeight - 1
            fc.gグラフィック関係.draw直線(g描画先, 0, y座標, picスケジュール1.Width - 1, y座標, base3D.暗影色, 1)
        Next
        For x座標固定 = 1 To 31
            x座標 = x座標固定 * mDayWidth - 1
            fc.gグラフィック関係.draw直線(g描画先, x座標, 0, x座標, picスケジュール1.Height - 1, base3D.暗影色, 1)
        Next
        For y座標固定 = 1 To m表示部屋数
            y座標 = y座標固定 * mDayHeight - 1
            For x座標固定 = 1 To 31
                x座標 = x座標固定 * mDayWidth - 1

                fc.gグラフィック関係.draw点(g描画先, x座標, y座標, base3D.表面色)
            Next
        Next

        If 表示用_Items Is Nothing Then
            Return
        End If

        'スケジュール表示
        Dim fnt = New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        For j部屋分 = 0 To m表示部屋数 - 1
            Dim i部屋リスト行 = VScrollBar1.Value + j部屋分
            If i部屋リスト行 < 表示用_Items.Count Then

                For Each d予約情報 In 表示用_Items(i部屋リスト行).Make日付情報List(対象日)
                    With d予約情報
                        Dim textLeft As Integer = 0
                        Dim textTop As Integer = 0
                        Dim textHeight As Integer = 0
                        Dim textWidth As Integer = 0

                        textTop = j部屋分 * mDayHeight
                        textHeight = mDayHeight - 1

                        Call calc日付To座標Left_Width(.開始日, .終了日, textLeft, textWidth)

                        '要約文字列を準備
                        Dim base3Dスケジュール = New g3D_Data
                        base3Dスケジュール.文字フォント = fnt
                        base3Dスケジュール.文字色 = Colorスケジュール文字色(.予約確定フラグ, .en性別)
                        base3Dスケジュール.文字表示位置 = 表示位置.座標指定
                        ' The name, led by a full-width space, loses one character at a time until
                        ' its measured width fits inside the bar, but it is never cut below 2
                        ' characters, so a one-day bar can show text wider than itself.
                        Dim str要約 As String = "　" & (.利用者名)
                        While 2 < str要約.Length
                            Dim size = fc.gグラフィック関係.calc文字列_高さと幅(g描画先, str要約, fnt)
                            If size.Width < textWidth Then
                                Exit While
                            End If
                            str要約 = Mid(str要約, 1, Len(str要約) - 1)
                        End While
                        base3Dスケジュール.文字列 = str要約
                        base3Dスケジュール.表面色 = Colorスケジュール表面色(.予約確定フラグ, .en性別)
                        base3Dスケジュール.明影色 = Colorスケジュール明影色(.予約確定フラグ, .en性別)
                        base3Dスケジュール.暗影色 = Colorスケジュール暗影色(.予約確定フラグ, .en性別)
                        base3Dスケジュール.文字表示X座標 = 1
                        base3Dスケジュール.文字表示Topマージン = 2

                        Dim Lはじまり = textLeft
                        Dim Rおわり = Lはじまり + textWidth

                        ' Probing 4 pixels inside each end of the bar finds whether another
                        ' reservation shares the first or last day's column. If so, the
                        ' bottom-left corner moves one day right or the top-right corner one day
                        ' left, so the two bars split the shared day diagonally: when A ends and B
                        ' starts on the 10th, A keeps the lower-left triangle of that cell and B
                        ' the upper-right.
                        Dim listはじまり As List(Of cデータ_予約情報) = find(Lはじまり + 4, textTop + 4)
                        If 1 < listはじまり.Count Then
                            Lはじまり = Lはじまり + mDayWidth
                        End If
                        Dim listおわり As List(Of cデータ_予約情報) = find(Rおわり - 4, textTop + 4)
                        If 1 < listおわり.Count Then
                            Rおわり = Rおわり - mDayWidth
                        End If


                        fc.gグラフィック関係.draw3D多角形_ボタン(g描画先, New Point(textLeft, textTop), New Point(Rおわり, textTop),
                                                     New Point(textLeft + textWidth, textTop + textHeight),
                                                     New Point(Lはじまり, textTop + textHeight), base3Dスケジュール, True, False, Nothing)

                        '送・迎
                        Dim x As Integer = textLeft + 6 + 4
                        ' A dot of radius 3, white or grey when unconfirmed, marks 迎 at the bar's
                        ' top left and 送 at its bottom right. Each dot is drawn only when that end
                        ' lies in the shown month, and it sits closer to the edge when that end's
                        ' day is not shared.
                        Dim y As Integer = textTop + 6 - 2

                        Dim r As Integer = 3
                        Dim color As Color = Color.White
                        If .予約確定フラグ = False Then
                            color = Color.FromArgb(200, 200, 200)
                        End If

                        If 1 = listはじまり.Count Then
                            x = x - 4
                        End If
                        If fc.d日付関係.西暦YM_Int(対象日) = fc.d日付関係.西暦YM_Int(.開始日) Then
                            If .en送迎区分 = 送迎加算_タイプ.迎 OrElse .en送迎区分 = 送迎加算_タイプ.送迎 Then
                                fc.gグラフィック関係.draw円_塗りつぶし(g描画先, x, y, r, color)
                            End If
                        End If
                        If fc.d日付関係.西暦YM_Int(対象日) = fc.d日付関係.西暦YM_Int(.終了日) Then
                            If .en送迎区分 = 送迎加算_タイプ.送 OrElse .en送迎区分 = 送迎加算_タイプ.送迎 Then
                                x = textLeft + textWidth - 6 - 5
                                If 1 = listおわり.Count Then
                                    x = x + 5
                                End If
                                y = textTop + textHeight - 6 + 2
                                fc.gグラフィック関係.draw円_塗りつぶし(g描画先, x, y, r, color)
                            End If
                        End If
                        ' The selected reservation gets a blue outline along the same, possibly
                        ' slanted, edges.
                        If .Equals(mSelectedスケジュール) Then
                            fc.gグラフィック関係.draw多角形(g描画先, New Point() {New Point(textLeft, textTop),
                                                                      New Point(Rおわり - 1, textTop),
                                                                      New Point(textLeft + textWidth - 1, textTop + textHeight - 1),
                                                                      New Point(Lはじまり, textTop + textHeight - 1)},
                                                                      Color.Blue, 1)
                        End If

                    End With
                Next
            End If
        Next

        fnt.Dispose()
        fnt = Nothing
    End Sub

    ''' <summary>
    ''' Converts a reservation's dates to a bar position in the shown month; a stay that misses the
    ''' month gives -1 for both. The start is clipped to the 1st but the end is not, so a stay
    ''' running into the next month reaches past day 31 and is cut off at the picture's edge. For 25
    ''' February to 3 March shown in March: left 0, 3 days, width 21*3-1 = 62; for a single day on 5
    ''' March: left 84, width 20.
    ''' </summary>
    Private Sub calc日付To座標Left_Width(kaisiBi As DateTime, syuryoBi As DateTime, ByRef left As Integer, ByRef width As Integer)
        Dim d対象月 = fc.d日付関係.月初(対象日)
        If syuryoBi < d対象月 OrElse fc.d日付関係.月末(d対象月) < kaisiBi Then
            left = -1
            width = -1
            Return
        End If

        Dim maxKaisiBi = kaisiBi
        If maxKaisiBi < d対象月 Then
            maxKaisiBi = d対象月
        End If


        '対象月の1日を0のしたときの開始日位置
        Dim iDayKaisi As Long = DateDiff(DateInterval.Day, d対象月, maxKaisiBi)

        left = iDayKaisi * m1日当りのドット数

        Dim iDayOwari As Long = DateDiff(DateInterval.Day, maxKaisiBi, syuryoBi) + 1
        ' The width is one pixel less than the whole days covered, and Math.Max keeps it at least
        ' 1.
        width = Math.Max(1, mDayWidth * CInt(iDayOwari) - 1)

    End Sub
    ''' <summary>
    ''' Pixels per day as a Double, so Set時間軸 can place the marker at a fraction of a day; it holds
    ''' the same 21 as mDayWidth.
    ''' </summary>
    Private m1日当りのドット数 As Double


    ''' <summary>
    ''' Floor and room header column widths; the room width is raised to 120 during header painting.
    ''' </summary>
    Private m見出し_フロアWidth As Integer = 50
    Private m見出し_部屋Width As Integer = 80

    ''' <summary>
    ''' Draws the marker as a light blue strip with a darker line at x 2, running the full height of
    ''' pic時間軸.
    ''' </summary>
    Private Sub pic時間軸_Paint(sender As Object, e As PaintEventArgs) Handles pic時間軸.Paint
        Dim g描画先 = e.Graphics

        fc.gグラフィック関係.draw四角形(g描画先, 0, 0, 1, pic時間軸.Height, Color.FromArgb(136, 136, 255), 1)
        fc.gグラフィック関係.draw直線(g描画先, 2, 0, 2, pic時間軸.Height, Color.FromArgb(85, 85, 192), 1)
    End Sub
    ''' <summary>
    ''' Moves the vertical marker pic時間軸 to a date and time, or hides it when that date is in a
    ''' different month from 対象日. The offset counts days from the first of today's month times 21,
    ''' plus a share of a day for the value read through 時間HM: if that value is 12, 21/24*12 = 10.5,
    ''' and CInt rounds half to even, giving 10.
    ''' </summary>
    Public Sub Set時間軸(i指定日 As DateTime)
        Dim d当日 As DateTime = fc.d日付関係.月初(fc.d日付関係.当日(False))
        Dim di_XDay As DateTime = fc.d日付関係.月末(fc.d日付関係.当日(False))

        If fc.d日付関係.西暦YM_Int(対象日) <> fc.d日付関係.西暦YM_Int(i指定日) Then
            pic時間軸.Visible = False
        Else
            With pic時間軸

                Dim iDay As Long = DateDiff(DateInterval.Day, d当日, i指定日)
                Dim i座標 As Integer = iDay * m1日当りのドット数

                Dim i時間 = fc.ToInt(fc.d日付関係.時間HM(i指定日, False), False)
                i座標 = i座標 + CInt(m1日当りのドット数 / 24 * i時間)

                .Top = 0
                .Left = picスケジュール1.Left + i座標
                .Visible = True

            End With

        End If
    End Sub

    ''' <summary>
    ''' Hovered day of the month and row index into 表示用_Items, where 0 and -1 mean nothing is
    ''' hovered; read by the day header, the bed-name pass and the double-click handler.
    ''' </summary>
    Private mEvent日付 As Integer = 0
    Private mEvent行Idx As Integer = -1


    ''' <summary>
    ''' Last point for which a schedule tooltip was shown.
    ''' </summary>
    Private mスケジュールToolTipX As Integer = 0
    Private mスケジュールToolTipY As Integer = 0


    ''' <summary>
    ''' Scrolling changes which rows are visible, so the schedule and the bed headers are repainted;
    ''' the day header does not depend on rows.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(sender As Object, e As EventArgs) Handles VScrollBar1.ValueChanged
        picスケジュール1.Refresh()
        pic見出し1.Refresh()
    End Sub

    Private Sub Myビュー_日常業務デイ_MouseWheel(sender As Object, e As MouseEventArgs) Handles MyBase.MouseWheel
        '無効
        Exit Sub
    End Sub

    ''' <summary>
    ''' Scrolls one row per 120 units of wheel delta, upward for a positive delta; outside the
    ''' control's area, focus moves to the parent instead. With 30 rows the value is kept between 0
    ''' and 29-22+1 = 8. CInt rounds half to even, so a delta of 60 gives 0.5, which becomes 0 and
    ''' does not scroll.
    ''' </summary>
    Private Sub Panel1_MouseWheel(sender As Object, e As MouseEventArgs) Handles Panel1.MouseWheel
        If 0 > e.X OrElse
            Me.Width < e.X OrElse
            0 > e.Y OrElse
            Me.Height < e.Y Then
            Me.Parent.Focus()
            Exit Sub
        End If

        Dim Max As Integer
        Max = VScrollBar1.Value
        Max += CInt(e.Delta * 1 / 120) * -1
        If Max < VScrollBar1.Minimum Then
            Max = VScrollBar1.Minimum
        End If
        If VScrollBar1.LargeChange + Max > VScrollBar1.Maximum + 1 Then
            Max = VScrollBar1.Maximum - VScrollBar1.LargeChange + 1
        End If

        VScrollBar1.Value = Max

    End Sub

    ''' <summary>
    ''' Orders rows by 建物情報, フロア, 部屋 and then コード, each compared as text, so room "10" sorts before
    ''' "9", and Nothing sorts before any row. Keeping equal building, floor and room adjacent lets
    ''' the header merge them into single cells.
    ''' </summary>
    Private Class sort部屋情報Data
        Implements System.Collections.Generic.IComparer(Of Myビュー_日常業務デイ_施設系_Data)

        Public Function Compare(x As Myビュー_日常業務デイ_施設系_Data, y As Myビュー_日常業務デイ_施設系_Data) As Integer Implements IComparer(Of Myビュー_日常業務デイ_施設系_Data).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            End If


            If x.建物情報 < y.建物情報 Then
                Return -1
            ElseIf x.建物情報 > y.建物情報 Then
                Return 1
            End If
            If x.フロア < y.フロア Then
                Return -1
            ElseIf x.フロア > y.フロア Then
                Return 1

            End If

            If x.部屋 < y.部屋 Then
                Return -1
            ElseIf x.部屋 > y.部屋 Then
                Return 1

            End If
            If x.コード < y.コード Then
                Return -1
            ElseIf x.コード > y.コード Then
                Return 1

            End If
            Return 0
        End Function
    End Class

End Class
