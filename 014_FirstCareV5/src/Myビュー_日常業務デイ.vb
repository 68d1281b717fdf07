' A WinForms user control that draws one day's schedule chart, with a column of user names on the
' left and a 24-hour time grid on the right. A gauge strip above the grid labels the hours, and a
' marker can show a chosen time. The caller may pass a service type to s_set選択_サービス種類 and then
' assigns Items, which reorders each user's schedule list in place before any painting. The
' vertical scroll bar value is the index of the first visible row. Painting and the mouse handlers
' share two conversions: a row is Fix(Y / mTimeHeight) plus the scroll value, and a schedule's
' horizontal span comes from calc時間To座標Left_Width. Clicks update the selection fields, which feed
' the blue outlines, the tooltips, the double-click events and the shared selected-user key.
Imports FCLib

Public Class Myビュー_日常業務デイ

    ''' <summary>
    ''' One row of the chart: a user's identity and contact details, the flags that pick the name
    ''' cell's colours, and the schedule entries drawn across that row.
    ''' </summary>
    Public Class Myビュー_日常業務デイ_Data
        Public FK_Riyosya As String
        Public 氏名 As String

        ''' <summary>
        ''' Is予防 or Is事業対象者 switches the name text to the preventive-care colour, and Is他事業所
        ''' replaces the cell background in pic氏名1_Paint.
        ''' </summary>
        Public Is予防 As Boolean
        Public Is事業対象者 As Boolean
        Public Is他事業所 As Boolean

        Public 利用者_電話 As String
        Public 利用者_携帯 As String
        Public 担当者_氏名 As String
        Public 担当者_電話 As String
        Public 担当者_携帯 As String
        Public 居宅介護支援事業所名 As String
        Public 連絡先_関係 As String
        Public 連絡先_電話 As String
        Public 連絡先_携帯 As String
        Public 主治医_氏名 As String
        Public 主治医_電話 As String
        Public 主治医_携帯 As String

        ''' <summary>
        ''' Order matters: painting draws the entries in list order, so later entries land on top,
        ''' and hit testing walks the list from the end. Items' setter and picスケジュール1_Paint both
        ''' reorder this list in place.
        ''' </summary>
        Public スケジュール_リスト As List(Of c月間DB_データ)

        ''' <summary>
        ''' Is前泊スケジュールあり turns the name cell light blue. Isスケジュールなし turns it grey, but only when the
        ''' pre-stay flag is not set.
        ''' </summary>
        Public Is前泊スケジュールあり As Boolean
        Public Is宿泊スケジュールあり As Boolean
        Public Is短期利用の前泊スケジュールあり As Boolean
        Public Is短期利用の宿泊スケジュールあり As Boolean

        Public Isスケジュールなし As Boolean

        ''' <summary>
        ''' Builds a one-line debug summary, e.g. a user "X" with key "001", three entries and a
        ''' pre-stay gives "X(001) 件数： 3 件 【前泊】". A Nothing list counts as 0. The two 短期利用 flags do
        ''' not appear in the text.
        ''' </summary>
        Public Function ToString() As String
            Dim iStr As String
            iStr = ""
            iStr &= Me.氏名 & "(" & Me.FK_Riyosya & ")"

            iStr &= " 件数："
            If Me.スケジュール_リスト Is Nothing Then
                iStr &= " 0"
            Else
                iStr &= " " & Me.スケジュール_リスト.Count
            End If
            iStr &= " 件"

            iStr &= " "

            If Me.Is前泊スケジュールあり = True Then
                iStr &= "【前泊】"
            End If
            If Me.Is宿泊スケジュールあり = True Then
                iStr &= "【宿泊】"
            End If
            If Me.Isスケジュールなし = True Then
                iStr &= "【ス無】"
            End If


            Return iStr

        End Function

        ''' <summary>
        ''' Copies every public field by reflection, so strings and flags are copied and the
        ''' schedule list reference is shared at first. The list is then replaced with a new list
        ''' holding the same entry objects. Reordering the clone's list leaves the original's order
        ''' alone, but the entries themselves are still shared.
        ''' </summary>
        Public Function Clone() As Myビュー_日常業務デイ_Data
            Dim iret As New Myビュー_日常業務デイ_Data()

            Dim ifis() As System.Reflection.FieldInfo = GetType(Myビュー_日常業務デイ_Data).GetFields()
            For Each Fi As System.Reflection.FieldInfo In ifis
                Fi.SetValue(iret, Fi.GetValue(Me))
            Next


            ' A Nothing source list becomes an empty list in the clone, not Nothing.
            iret.スケジュール_リスト = New List(Of c月間DB_データ)()
            If Me.スケジュール_リスト IsNot Nothing Then
                For Each data As c月間DB_データ In Me.スケジュール_リスト
                    iret.スケジュール_リスト.Add(data)
                Next
            End If

            Return iret
        End Function

    End Class

    ''' <summary>
    ''' Orders schedule entries by start then end time. Nothing sorts before any entry, and two
    ''' Nothings compare equal.
    ''' </summary>
    Public Class cソート_スケジュール_時間順
        Implements System.Collections.Generic.IComparer(Of c月間DB_データ)

        Public Overloads Function Compare(ByVal x As c月間DB_データ, ByVal y As c月間DB_データ) As Integer Implements IComparer(Of c月間DB_データ).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            End If


            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Dim crc_x As String
            Dim crc_y As String

            ' The key is the formatted start and end joined by "-", compared as text. The result
            ' is chronological only as far as the formatted strings sort in date order.
            crc_x = fc.d日付関係.西暦YMDHM(x.サービス開始日時) & "-" & fc.d日付関係.西暦YMDHM(x.サービス終了日時)
            ' Type 5 entries get a far-future constant key, so they sort after every dated entry
            ' and tie with each other.
            If x.Intサービス種類 = 5 Then
                crc_x = "2999-12-31 00:00:00-2999-12-31 00:00:00"
            End If

            crc_y = fc.d日付関係.西暦YMDHM(y.サービス開始日時) & "-" & fc.d日付関係.西暦YMDHM(y.サービス終了日時)
            If y.Intサービス種類 = 5 Then
                crc_y = "2999-12-31 00:00:00-2999-12-31 00:00:00"
            End If

            If crc_x < crc_y Then
                Return -1
            ElseIf crc_x > crc_y Then
                Return 1
            Else
                Return 0
            End If
        End Function
    End Class

    ''' <summary>
    ''' Holds the first two characters of a service type set through s_set選択_サービス種類. The Items
    ''' setter consumes it once and then clears it.
    ''' </summary>
    Private m選択_サービス種類 As String
    ''' <summary>
    ''' Points to the caller's list itself, so the in-place reordering done here is visible to the
    ''' caller as well.
    ''' </summary>
    Private mItems As List(Of Myビュー_日常業務デイ_Data)

    ''' <summary>
    ''' The day shown in the chart. It defaults to today at run time and is combined with mビュー_開始時間
    ''' to find the left edge of the grid.
    ''' </summary>
    Public 対象日 As DateTime
    ''' <summary>
    ''' The hour at the left edge of the grid (0 to 23). The gauge labels wrap past 23, and the
    ''' marker window runs for 24 hours from this hour.
    ''' </summary>
    Private mビュー_開始時間 As Integer = 0

    Private mTimeWidth As Integer = 28      '1時間当たりの幅
    Private mTimeHeight As Integer = 17     '利用者1行分の高さ
    Private m表示利用者数 As Integer = 27   '画面に表示する行数

    ''' <summary>
    ''' Horizontal pixels per minute, set in the constructor as the picture width over 1440. For a
    ''' width of 672 (24 columns of 28) it is about 0.4667.
    ''' </summary>
    Private m1分当りのドット数 As Double
    ''' <summary>
    ''' The first element is the clicked schedule used for the outline and for the double-click
    ''' event. MouseDown replaces the whole list with the hit-test result.
    ''' </summary>
    Private mSelectedスケジュール_リスト As New List(Of c月間DB_データ)  'マウスで選択中の月間スケジュールでマウスを外しても選択は外さない
    Private mSelected利用者 As String   　　'マウスで選択中の利用者でマウスを外したら選択は外す

    ''' <summary>
    ''' Last mouse position that built the name tooltip. A MouseMove at the same point is ignored so
    ''' the text is not rebuilt.
    ''' </summary>
    Private m氏名ToolTipX As Integer = 0
    Private m氏名ToolTipY As Integer = 0
    ''' <summary>
    ''' The same cache for the schedule tooltip.
    ''' </summary>
    Private mスケジュールToolTipX As Integer = 0
    Private mスケジュールToolTipY As Integer = 0

    ''' <summary>
    ''' Reorders each user's entries for drawing. Type 5 entries go to the front; a type 9 entry
    ''' that spans 対象日 goes to the front, or just after a leading type 5; and 小規模多機能 stay entries go
    ''' to the front. Next, an entry that encloses a later one is moved to the end. Finally, entries
    ''' of the selected service type are moved to the end. Each user's schedule list must not be
    ''' Nothing here.
    ''' </summary>
    Private Sub s_Sort時間重なり_サービス種類_スケジュール_リスト(ByVal iサービス種類 As String, ByVal ioリスト As List(Of Myビュー_日常業務デイ_Data))

        ' Only the first two characters take part in the comparisons below.
        iサービス種類 = Mid(iサービス種類, 1, 2)

        For Each data As Myビュー_日常業務デイ_Data In ioリスト
            Dim iCount As Integer = 0
            Dim i As Integer = 0
            ' Each move resets i to 0, 1 or 2, so the loop can revisit entries many times. The
            ' counter stops the loop after 1000 passes so that a cycle of moves cannot hang
            ' painting.
            Do While (i <= data.スケジュール_リスト.Count - 1)

                iCount += 1
                If 1000 < iCount Then
                    fc._Assert(False, "デイスケジュール: " & iCount & " 回ループしたので強制終了")
                    Exit Do
                End If


                ' Moving a type 5 entry to index 0 and then continuing from 1 keeps it in front of
                ' everything scanned later. An entry already at 0 just advances.
                If 5 = data.スケジュール_リスト(i).Intサービス種類 Then
                    If 0 < i Then
                        Dim idata As c月間DB_データ = data.スケジュール_リスト(i)
                        data.スケジュール_リスト.Remove(idata)
                        data.スケジュール_リスト.Insert(0, idata)
                        i = 1
                    Else
                        i += 1
                    End If
                Else
                    ' A type 9 entry only moves when its start is before 対象日 and its end is after
                    ' it, with both comparisons strict. Otherwise it falls through to the
                    ' containment check below.
                    If 9 = data.スケジュール_リスト(i).Intサービス種類 Then
                        '2018/07/03 宿泊スケジュールを上に持ってくる
                        If (data.スケジュール_リスト(i).サービス開始日時 < 対象日 AndAlso 対象日 < data.スケジュール_リスト(i).サービス終了日時) Then
                            '2018/07/03 宿泊スケジュールを上に持ってくる
                            If 0 < i Then
                                Dim idata As c月間DB_データ = data.スケジュール_リスト(i)
                                data.スケジュール_リスト.Remove(idata)

                                ' When index 0 already holds a type 5 entry, the type 9 entry goes
                                ' just after it so the type 5 entry stays first.
                                If 5 = data.スケジュール_リスト(0).Intサービス種類 Then
                                    data.スケジュール_リスト.Insert(1, idata)
                                    i = 2
                                Else
                                    data.スケジュール_リスト.Insert(0, idata)
                                    i = 1
                                End If
                            Else
                                i += 1
                            End If
                            Continue Do
                        End If
                    End If
                    '2018/10/09 小規模多機能のスケジュールはダブり時（宿泊日の宿泊スケジュールと訪問）は幅が宿泊が大きいので松済側に表示がされる。なので宿泊を上に持ってきて表示を上側にする
                    If data.スケジュール_リスト(i).Is小規模多機能_宿泊スケジュール = True Then
                        ' 小規模多機能 stay entries are pulled to index 0, so the overlapping visit
                        ' entries that follow are drawn over them.
                        If 0 < i Then
                            Dim idata As c月間DB_データ = data.スケジュール_リスト(i)
                            data.スケジュール_リスト.Remove(idata)
                            data.スケジュール_リスト.Insert(0, idata)
                            i = 1
                        Else
                            i += 1
                        End If

                        Continue Do

                    End If


                    ' Fusei is the entry at i when it must move to the end: it encloses a later
                    ' entry j, or it has the same times as j and loses the tie-break.
                    Dim Fusei As c月間DB_データ = Nothing
                    For j As Integer = i + 1 To data.スケジュール_リスト.Count - 1

                        ' Tests whether entry j's span lies within entry i's span, so i is the
                        ' enclosing entry.
                        If fc.d日付関係.Is期間の中に完全に含まれる_本当に完全に含まれている(data.スケジュール_リスト(j).サービス開始日時, data.スケジュール_リスト(j).サービス終了日時, data.スケジュール_リスト(i).サービス開始日時, data.スケジュール_リスト(i).サービス終了日時) Then
                            ' When the start and end differ, i strictly encloses j and is moved to
                            ' the end straight away. Identical times go through the tie-break.
                            If data.スケジュール_リスト(i).サービス開始日時 = data.スケジュール_リスト(j).サービス開始日時 AndAlso
                                    data.スケジュール_リスト(i).サービス終了日時 = data.スケジュール_リスト(j).サービス終了日時 Then
                                ' Tie-break for identical times: an entry of type 6 to 9 at i
                                ' stays put. Otherwise i moves to the end if j is of type 6 to 9,
                                ' or if i's two-character service code sorts before j's.
                                If 6 <= data.スケジュール_リスト(i).Intサービス種類 AndAlso data.スケジュール_リスト(i).Intサービス種類 <= 9 Then
                                Else
                                    If 6 <= data.スケジュール_リスト(j).Intサービス種類 AndAlso data.スケジュール_リスト(j).Intサービス種類 <= 9 Then
                                        Fusei = data.スケジュール_リスト(i)
                                        Exit For
                                    Else
                                        If Mid(data.スケジュール_リスト(i).対象_サービス種類, 1, 2) >= Mid(data.スケジュール_リスト(j).対象_サービス種類, 1, 2) Then
                                        Else
                                            Fusei = data.スケジュール_リスト(i)
                                            Exit For
                                        End If
                                    End If
                                End If
                            Else
                                Fusei = data.スケジュール_リスト(i)
                                Exit For
                            End If
                        End If
                    Next

                    ' After a move, scanning restarts from 0, because the removal shifted every
                    ' later index. Without a move, i simply advances.
                    If Fusei IsNot Nothing Then
                        data.スケジュール_リスト.Remove(Fusei)
                        data.スケジュール_リスト.Add(Fusei)
                        i = 0
                    Else
                        i += 1
                    End If
                End If
            Loop

            ' With a service type selected, its entries are collected in their current order and
            ' re-appended, so they end up last and keep their relative order. For example, [A, S1,
            ' B, S2] becomes [A, B, S1, S2].
            If "" <> iサービス種類 Then
                Dim Riyouリスト As New List(Of c月間DB_データ)
                For Each scd As c月間DB_データ In data.スケジュール_リスト
                    If iサービス種類 = Mid(scd.対象_サービス種類, 1, 2) Then
                        Riyouリスト.Add(scd)
                    End If
                Next

                For Each scd As c月間DB_データ In Riyouリスト
                    data.スケジュール_リスト.Remove(scd)
                    data.スケジュール_リスト.Add(scd)
                Next
            End If


        Next


    End Sub


    ''' <summary>
    ''' The three events carry the user key, the background time or the schedule under the pointer
    ''' to the hosting form.
    ''' </summary>
    Public Event _My氏名DoubleClick(ByVal sender As Myビュー_日常業務デイ, ByVal SelectedFK_利用者 As String)
    Public Event _My背景DoubleClick(ByVal sender As Myビュー_日常業務デイ, ByVal SelectedFK_利用者 As String, ByVal Click時刻 As DateTime)
    Public Event _MyスケジュールDoubleClick(ByVal sender As Myビュー_日常業務デイ, ByVal Selected月間スケジュール As c月間DB_データ)

    ''' <summary>
    ''' Must be called before Items is assigned, because the setter reads this value once and then
    ''' clears it.
    ''' </summary>
    Public Sub s_set選択_サービス種類(ByVal iサービス種類 As String)
        m選択_サービス種類 = Mid(iサービス種類, 1, 2)

    End Sub


    ''' <summary>
    ''' Assigning a list resets the selection, resets the scroll bar when the row count changes, and
    ''' sorts the lists in place.
    ''' </summary>
    Public Property Items() As List(Of Myビュー_日常業務デイ_Data)
        Get
            Return mItems
        End Get
        Set(ByVal value As List(Of Myビュー_日常業務デイ_Data))

            ' Assignment does nothing in the designer. A Nothing value keeps the previous list,
            ' but mItems is made non-null first so the other handlers can read Count.
            If fc._Isデザインモード() = True Then
                Exit Property
            End If


            If mItems Is Nothing Then mItems = New List(Of Myビュー_日常業務デイ_Data)

            If value Is Nothing Then
                Exit Property
            End If

            ' Any previous user or schedule selection refers to the old rows, so it is cleared.
            Click利用者 = ""
            Me.mSelectedスケジュール_リスト.Clear()

            ' The scroll bar is reset only when the row count changes. Assigning a new list with
            ' the same count keeps the current scroll position.
            If value.Count <> mItems.Count Then
                mItems = New List(Of Myビュー_日常業務デイ_Data)

                With Me.VScrollBar1
                    .Value = 0
                    .LargeChange = Me.m表示利用者数
                    ' With 30 rows, Maximum is 29 and LargeChange 27, so the bar is enabled. With
                    ' 20 rows, Maximum is 19 and the bar stays disabled because every row fits.
                    .Maximum = Math.Max(.Minimum, (value.Count - 1))
                    .Enabled = (.LargeChange <= .Maximum)
                End With
            End If

            ' The caller's list is kept by reference, not copied.
            mItems = value

            '時間重なりのスケジュールをサービス種類の上に
            Me.s_Sort時間重なり_サービス種類_スケジュール_リスト(Me.m選択_サービス種類, mItems)
            ' The service-type selection applies to this one assignment only.
            Me.m選択_サービス種類 = ""
        End Set
    End Property


    Public ReadOnly Property _Myビュー開始時間() As Integer
        Get
            Return Me.mビュー_開始時間
        End Get
    End Property


    ''' <summary>
    ''' The getter returns the first selected schedule or Nothing. The setter replaces the selection
    ''' with exactly one element.
    ''' </summary>
    Public Property Clickスケジュール() As c月間DB_データ
        Get
            If 0 = Me.mSelectedスケジュール_リスト.Count Then
                Return Nothing
            End If
            Return Me.mSelectedスケジュール_リスト(0)
        End Get
        Set(ByVal value As c月間DB_データ)
            mSelectedスケジュール_リスト.Clear()
            mSelectedスケジュール_リスト.Add(value)
        End Set
    End Property

    Public Property Click利用者() As String
        Get
            Return Me.mSelected利用者
        End Get
        Set(ByVal value As String)
            Me.mSelected利用者 = value
        End Set
    End Property
    ''' <summary>
    ''' Default indexed property. It returns black at run time whatever 性別 is, and white in the
    ''' designer.
    ''' </summary>
    Public ReadOnly Default Property Color部屋文字色(ByVal 性別 As en.部屋情報_性別) As Color
        Get
            If fc._Isデザインモード() = True Then
                Return Color.White
            End If
            Return Color.Black
        End Get
    End Property
    ''' <summary>
    ''' Reads the colour from color.ini, section "V4空床管理", key "部屋表面色_" plus the 性別 name. An empty
    ''' value falls back to the built-in RGB text, and ToRGB applies the requested transparency.
    ''' </summary>
    Public ReadOnly Property Color部屋表面色(ByVal 性別 As en.部屋情報_性別, Optional 透明度 As en.定義_透明度 = en.定義_透明度.不透明) As Color
        Get
            If fc._Isデザインモード() = True Then
                Return Color.White
            End If
            ' The three room-colour properties differ only in key prefix and default. Painting
            ' uses them for types 5 to 9.
            Dim stemp As String = PropIni.GetString("V4空床管理", "部屋表面色_" & 性別.ToString(), "color.ini")
            If "" = stemp Then
                stemp = "164,203,247"
            End If
            Return PropIni.ToRGB(stemp, 透明度)
        End Get
    End Property
    Public ReadOnly Property Color部屋明影色(ByVal 性別 As en.部屋情報_性別, Optional 透明度 As en.定義_透明度 = en.定義_透明度.不透明) As Color
        Get
            If fc._Isデザインモード() = True Then
                Return Color.White
            End If

            Dim stemp As String = PropIni.GetString("V4空床管理", "部屋明影色_" & 性別.ToString(), "color.ini")
            If "" = stemp Then
                stemp = "205,253,255"
            End If
            Return PropIni.ToRGB(stemp, 透明度)
        End Get
    End Property
    Public ReadOnly Property Color部屋暗影色(ByVal 性別 As en.部屋情報_性別, Optional 透明度 As en.定義_透明度 = en.定義_透明度.不透明) As Color
        Get
            If fc._Isデザインモード() = True Then
                Return Color.White
            End If

            Dim stemp As String = PropIni.GetString("V4空床管理", "部屋暗影色_" & 性別.ToString(), "color.ini")
            If "" = stemp Then
                stemp = "123,152,185"
            End If
            Return PropIni.ToRGB(stemp, 透明度)
        End Get
    End Property
    ''' <summary>
    ''' Sets up the scroll bar before any Items exist. LargeChange starts at Fix(27 / 2) = 13 and
    ''' becomes 27 once Items sets a row count.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        With Me.VScrollBar1
            .Value = 0
            .Minimum = 0
            .LargeChange = Fix(Me.m表示利用者数 / 2)
            .SmallChange = 1
            .Enabled = False
        End With


        ' Computed before the design-mode exit, so the coordinate maths has a value in the
        ' designer too. It depends on the width picスケジュール1 has after InitializeComponent.
        m1分当りのドット数 = Me.picスケジュール1.Width / 1440

        ' 対象日 is left unset in the designer.
        If fc._Isデザインモード() = True Then
            Exit Sub
        End If

        対象日 = fc.d日付関係.当日(False)

    End Sub


    Private Sub Myビュー_日常業務デイ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    'ゲージを作成する
    Private Sub picゲージ_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picゲージ.Paint

        Dim g As Graphics = e.Graphics
        Dim iX As Integer = 0
        ' Runs 25 times so that the label at the right edge (cnt 24) is drawn too. That last pass
        ' stops before drawing a colour bar.
        For cnt As Integer = 0 To 24
            Dim iTime As Integer = cnt + Me.mビュー_開始時間
            ' Wraps the hour so that a view starting at, say, 18 labels 18, 20, 22, 0, 2 and so
            ' on.
            If iTime > 23 Then
                iTime -= 24
            End If

            ' X is offset by picスケジュール1.Left so that the ticks line up with the grid columns
            ' below.
            iX = Me.picスケジュール1.Left + (cnt * Me.mTimeWidth)

            ' Labels go on even offsets only, which gives one every two hours.
            If 0 = (cnt Mod 2) Then
                fc.gグラフィック関係.draw文字列(g, iX - 5, 4, iTime, Color.Black)
            End If


            If 24 = cnt Then Exit For
            Dim iColor As Color = Color.Blue
            ' Colour of the bar under each hour: 6–8 and 18–22 light green, 8–18 yellow, and blue
            ' otherwise.
            If 6 <= iTime AndAlso iTime < 8 Then
                iColor = Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(129, Byte), Integer))
            ElseIf 18 <= iTime AndAlso iTime < 22 Then
                iColor = Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(129, Byte), Integer))
            Else
                If 8 <= iTime AndAlso iTime < 18 Then
                    iColor = Color.Yellow
                End If
            End If

            fc.gグラフィック関係.draw直線(g, iX, 16, iX + Me.mTimeWidth - 1, 16, iColor, 1)
        Next

    End Sub

    ''' <summary>
    ''' Relies on the MouseDown that comes before the double-click to have set mSelected利用者. An
    ''' empty selection raises nothing.
    ''' </summary>
    Private Sub pic氏名1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic氏名1.MouseDoubleClick
        If "" = Me.mSelected利用者 Then
            Exit Sub
        End If

        RaiseEvent _My氏名DoubleClick(Me, Me.mSelected利用者)

    End Sub

    ''' <summary>
    ''' Selecting a name clears any schedule selection and repaints both panes. It also publishes
    ''' the user key to the shared mFirstCare_共通情報 state.
    ''' </summary>
    Private Sub pic氏名1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic氏名1.MouseDown

        Dim iY As Integer = Fix(e.Y / Me.mTimeHeight)
        Dim iIndex As Integer = Me.VScrollBar1.Value + iY

        Me.mSelectedスケジュール_リスト.Clear()
        Me.picスケジュール1.Refresh()

        Me.mSelected利用者 = ""
        ' The bound is checked against the row offset iY, and the list is indexed with iIndex,
        ' which includes the scroll value.
        If iY < Me.mItems.Count Then
            Me.mSelected利用者 = Me.Items(iIndex).FK_Riyosya
            mFirstCare_共通情報.Selected利用者Key = Me.mSelected利用者

        End If

        Me.pic氏名1.Refresh()
    End Sub

    Private Sub pic氏名1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pic氏名1.MouseLeave
        ToolTip1.Hide(pic氏名1)
    End Sub

    Private Sub pic氏名1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic氏名1.MouseMove
        '領域外の時は閉じる
        Dim iY As Integer = Fix(e.Y / Me.mTimeHeight)
        ' Row hit test: for example, Y = 40 gives Fix(40 / 17) = 2, so the third visible row, plus
        ' the scroll value.
        Dim iIndex As Integer = Me.VScrollBar1.Value + iY

        If 0 > iY Then
            Exit Sub
        End If

        ' The pointer is below the last row that has data, so any tooltip is hidden.
        If iY >= Me.mItems.Count Then
            ToolTip1.Hide(pic氏名1)
            Exit Sub
        End If

        Me.pic氏名1.Focus()

        ' Skips rebuilding when the pointer has not moved since the last tooltip.
        If e.X = m氏名ToolTipX AndAlso e.Y = m氏名ToolTipY Then
            Exit Sub
        End If

        m氏名ToolTipX = e.X
        m氏名ToolTipY = e.Y

        Dim str給付内容で替わる部分 As String = ""
        Dim str全部 As String = ""
        Dim irow As Myビュー_日常業務デイ_Data = Me.Items(iIndex)

        'この行で設定した情報のあるなしで切り替える情報

        Dim sRenrakusaki As String = "連絡先"
        ' A relationship label, when present, replaces the generic "連絡先" caption with that label
        ' in angle brackets.
        If "" <> irow.連絡先_関係 Then
            sRenrakusaki = "<" & irow.連絡先_関係 & ">"
        End If
        ' For each phone, the landline is shown unless it is empty, in which case the mobile
        ' number is shown instead.
        str全部 &= "利用者TEL：" & IIf("" = irow.利用者_電話, irow.利用者_携帯, irow.利用者_電話) & " " & sRenrakusaki & "TEL：" & IIf("" = irow.連絡先_電話, irow.連絡先_携帯, irow.連絡先_電話)
        str給付内容で替わる部分 = ""
        ' Only in service-provision mode does the tooltip name the care-support office in front of
        ' the care manager.
        If fc.Isサービス提供モード = True Then
            str給付内容で替わる部分 = "居宅介護支援事業所名：" & irow.居宅介護支援事業所名 & " "
        End If
        str全部 &= vbCr & str給付内容で替わる部分 & "担当ケアマネ：" & irow.担当者_氏名 & " " & "携帯TEL：" & irow.担当者_携帯
        str全部 &= vbCr & "主治医：" & irow.主治医_氏名 & " " & "TEL：" & IIf("" = irow.主治医_電話, irow.主治医_携帯, irow.主治医_電話)

        ToolTip1.Show(str全部, pic氏名1, e.X + 5, e.Y + 10)


    End Sub

    '利用者を作成する
    Private Sub pic氏名1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pic氏名1.Paint

        If fc._Isデザインモード() = True Then
            Exit Sub
        End If


        Dim g As Graphics = e.Graphics

        ' Created once per paint and disposed at the end, because draw3Dボタン receives it through
        ' b3D.
        Dim iFont As New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        ' Always draws 27 cells. Rows past the end of Items stay white and empty.
        For iY As Integer = 0 To Me.m表示利用者数 - 1
            Dim iIndex As Integer = Me.VScrollBar1.Value + iY

            Dim b3D As New g3D_Data
            b3D.Isグラデーション = False
            b3D.表面色 = Color.White
            If 0 <= iIndex AndAlso iIndex < Me.Items.Count Then
                If Me.Items(iIndex) IsNot Nothing Then
                    ' The pre-stay colour takes precedence over the no-schedule grey.
                    If Me.Items(iIndex).Is前泊スケジュールあり = True Then
                        b3D.表面色 = Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(252, Byte), Integer))
                    ElseIf Me.Items(iIndex).Isスケジュールなし = True Then
                        b3D.表面色 = Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
                    End If
                End If

            End If


            b3D.明影色 = Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(251, Byte), Integer))
            b3D.暗影色 = Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))

            b3D.文字フォント = iFont
            b3D.文字色 = Color.Black
            b3D.文字表示位置 = en.表示位置.ＭＣ

            If fc._Isデザインモード() = True Then
                b3D.文字列 = (iY + 1) & "人目"
            Else
                If iIndex < Me.Items.Count Then
                    ' Applied after the background choice, so Is他事業所 overrides the pre-stay or
                    ' grey background.
                    If Me.Items(iIndex).Is予防 = True OrElse Me.Items(iIndex).Is事業対象者 = True Then
                        b3D.文字色 = PropIni.Get介護予防_文字色()
                    End If

                    If Me.Items(iIndex).Is他事業所 = True Then
                        b3D.表面色 = PropIni.Get他事業所_背景色()
                    End If

                    b3D.文字列 = Me.Items(iIndex).氏名
                End If

            End If

            ' The cell is one pixel wider than the picture so that its right edge is not drawn
            ' inside the visible area.
            fc.gグラフィック関係.draw3Dボタン(g, 0, iY * Me.mTimeHeight, Me.pic氏名1.Width + 1, (iY * Me.mTimeHeight) + Me.mTimeHeight - 1, b3D)

            If fc._Isデザインモード() = False Then
                If 0 <= iIndex AndAlso iIndex < Me.Items.Count Then

                    ' The selected user gets a blue outline inside the cell. This is matched by
                    ' key, so it follows the user when scrolling.
                    If Me.Items(iIndex).FK_Riyosya = Me.mSelected利用者 Then
                        fc.gグラフィック関係.draw四角形(g, 1, iY * Me.mTimeHeight, Me.pic氏名1.Width - 1, (iY * Me.mTimeHeight) + Me.mTimeHeight - 1 - 1, Color.Blue, 1)
                    End If

                End If

            End If

        Next

        iFont.Dispose()
    End Sub

    Private Sub picスケジュール1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picスケジュール1.MouseDoubleClick

        '表示されているスケジュールがあればそのスケジュールのデータを渡す
        If 0 < Me.mSelectedスケジュール_リスト.Count Then
            ' A schedule selected by the preceding MouseDown takes priority. Otherwise the
            ' double-click is treated as a click on empty background.
            RaiseEvent _MyスケジュールDoubleClick(Me, Me.mSelectedスケジュール_リスト(0))
            Exit Sub
        End If

        '背景をdoubleclickした時

        Dim iY As Integer = Fix(e.Y / Me.mTimeHeight)
        ' iId stays empty when the click falls below the last user, but the event is still raised
        ' with the time.
        Dim iIndex As Integer = Me.VScrollBar1.Value + iY

        Dim iId As String = ""
        If 0 <= iIndex AndAlso iIndex < Me.Items.Count Then
            iId = Me.Items(iIndex).FK_Riyosya
        End If

        ' Time at the left edge of the grid: 対象日 at mビュー_開始時間 o'clock.
        Dim iタイムスタート As DateTime = DateJp.CDate(fc.d日付関係.西暦YMD(Me.対象日) & " " & Me.mビュー_開始時間 & ":0:0")

        'クリックしたドットの位置から15分単位で追加時刻分を足す
        Dim iドットcnt As Integer = Fix(Fix((e.X / m1分当りのドット数) / 15) * 15)
        ' Snaps the X position down to 15 minutes. At 0.4667 px/min, X = 100 is 214.3 minutes,
        ' which becomes 14 quarter-hours, so 210 minutes, and the event time is start plus 3:30.
        Dim iDate As DateTime = DateAdd(DateInterval.Minute, iドットcnt, iタイムスタート)

        RaiseEvent _My背景DoubleClick(Me, iId, iDate)

    End Sub

    Private Sub picスケジュール1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picスケジュール1.MouseLeave
        Me.ToolTip1.Hide(picスケジュール1)
    End Sub

    Private Sub picスケジュール1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picスケジュール1.MouseDown

        '利用者色を解除する
        Me.mSelected利用者 = ""
        ' A click in the grid clears the name selection, so only one kind of selection is outlined
        ' at a time.
        Me.pic氏名1.Refresh()

        ' Replaces the selection with every entry under the pointer. The first element is what the
        ' double-click and the outline use.
        mSelectedスケジュール_リスト = Me.findスケジュール_リスト(e.X, e.Y)
        If 0 < Me.mSelectedスケジュール_リスト.Count Then
            ' Publishes the clicked entry's user to the shared selection, matching what a click on
            ' a name does.
            mFirstCare_共通情報.Selected利用者Key = Me.mSelectedスケジュール_リスト(0).FK_利用者
        End If

        Me.picスケジュール1.Refresh()


    End Sub

    Private Sub picスケジュール1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picスケジュール1.MouseMove

        Dim iY As Integer = Fix(e.Y / Me.mTimeHeight)
        Dim iIndex As Integer = Me.VScrollBar1.Value + iY

        ' Compared with the row offset, so pointing below the last user's row hides the tooltip.
        If iY >= Me.mItems.Count Then
            ToolTip1.Hide(picスケジュール1)
            Exit Sub
        End If

        picスケジュール1.Focus()

        Dim iCdリスト As List(Of c月間DB_データ) = findスケジュール_リスト(e.X, e.Y)
        If 0 = iCdリスト.Count Then
            ToolTip1.Hide(picスケジュール1)
            Exit Sub
        End If

        ' The same position cache as the name tooltip, kept separately for this pane.
        If e.X = Me.mスケジュールToolTipX AndAlso e.Y = Me.mスケジュールToolTipY Then
            Exit Sub
        End If
        Me.mスケジュールToolTipX = e.X
        Me.mスケジュールToolTipY = e.Y

        Dim str全部 As String = ""
        ' Builds one section for each entry under the pointer, with a dashed separator between
        ' sections.
        For Each iitem As c月間DB_データ In iCdリスト

            Dim irow As c月間DB_データ = iitem

            If "" <> str全部 Then
                str全部 &= vbCr & "--------------------------------------------------------------------------" & vbCr
            End If

            '居住のスケジュールの時は電話を表示する
            If irow.Is居住スケジュール = True Then
                ' Residence entries show the user's own phone numbers from the cache, with "（なし）"
                ' standing in for empty ones.
                Dim c利用者 As cCashRiyosya = mCashManager.Get利用者情報(irow.FK_利用者)

                Dim ikeitaiTel As String = c利用者.TEL_keitai
                If "" = ikeitaiTel Then
                    ikeitaiTel = "（なし）"
                End If

                Dim iTel As String = c利用者.TEL
                If "" = iTel Then
                    iTel = "（なし）"
                End If

                ' Types 6 to 8 show a same-day time range with the labels 面会, 受診 and 外出.
                If 6 = fc.ToInt(irow.対象_サービス種類) Then
                    str全部 &= "" & fc.d日付関係.時間HM(irow.サービス開始日時) & " ～ " & fc.d日付関係.時間HM(irow.サービス終了日時) & " （面会） " & irow.対象_サービスコード名称 & vbCr & "　　　　携帯TEL：" & ikeitaiTel

                ElseIf 7 = fc.ToInt(irow.対象_サービス種類) Then
                    str全部 &= "" & fc.d日付関係.時間HM(irow.サービス開始日時) & " ～ " & fc.d日付関係.時間HM(irow.サービス終了日時) & " （受診） " & irow.対象_サービスコード名称 & vbCr & "　　　　携帯TEL：" & ikeitaiTel

                ElseIf 8 = fc.ToInt(irow.対象_サービス種類) Then
                    str全部 &= "" & fc.d日付関係.時間HM(irow.サービス開始日時) & " ～ " & fc.d日付関係.時間HM(irow.サービス終了日時) & " （外出） " & irow.対象_サービスコード名称 & vbCr & "　　　　携帯TEL：" & ikeitaiTel

                ElseIf 9 = fc.ToInt(irow.対象_サービス種類) Then
                    ' Type 9 (外泊) spans days, so its range is shown with month, day, weekday and
                    ' time instead of the time alone.
                    str全部 &= "" & fc.d日付関係.和暦MM月DD日_曜日空白HH_colon_MM(irow.サービス開始日時) & " ～ " & fc.d日付関係.和暦MM月DD日_曜日空白HH_colon_MM(irow.サービス終了日時) & " （外泊） " & irow.対象_サービスコード名称 & vbCr & "　　　　携帯TEL：" & ikeitaiTel

                Else
                    ' Any other residence entry is shown as in-room, with both the mobile and the
                    ' landline number.
                    str全部 &= "【在室中】" & irow.対象_サービスコード名称 & vbCr & "　　　　携帯TEL：" & ikeitaiTel & " TEL：" & iTel

                End If

            Else

                ' Set for the 小規模多機能 stay subtypes (3 and 8) so that the time range below is left
                ' out for them.
                Dim str宿泊FLG As Boolean = False

                ' In 小規模多機能 mode, the codes 73, 75 and 77 and short-term entries get a bracketed
                ' short service name plus the subtype: 1 通い, 2 訪問 or 訪問介護, 6 訪問看護, 3 宿泊. Subtype 8
                ' only sets the flag.
                If fc.Is小規模多機能版_認証済み Then
                    If (73 = irow.Intサービス種類 OrElse 75 = irow.Intサービス種類 OrElse 77 = irow.Intサービス種類) OrElse
                        (irow.Is小規模系短期利用スケジュール) Then
                        str全部 &= "【"
                        str全部 &= c請求_基本.Getサービス種類名称(fc.ToInt(irow.対象_サービス種類), en.Getサービス種類名称_オプション.短縮名, False)

                        Select Case fc.ToInt(irow.対象_7X_小規模多機能_サービス種別)
                            Case 1
                                str全部 &= "（通い）"
                            Case 2
                                If Is複合型サービス版_認証済み = True Then
                                    str全部 &= "（訪問介護）"
                                Else
                                    str全部 &= "（訪問）"
                                End If
                            Case 6
                                str全部 &= "（訪問看護）"
                            Case 3
                                str宿泊FLG = True
                                str全部 &= "（宿泊）"
                            Case 8
                                str宿泊FLG = True

                            Case Else
                        End Select
                        str全部 &= "】"
                    Else
                        str全部 &= irow.getデイスケジュール表示_サービス名称()
                    End If
                Else
                    str全部 &= irow.getデイスケジュール表示_サービス名称()
                End If


                ' Short-term entries show no range, period entries show day-of-month numbers, and
                ' other entries show HH:MM times unless the stay flag is set.
                If irow.Is小規模系短期利用スケジュール = True Then
                ElseIf irow.Is期間あり_スケジュール = True Then
                    str全部 &= "" & fc.d日付関係.日付D_Int(irow.サービス開始日時) & "日 ～ " & fc.d日付関係.日付D_Int(irow.サービス終了日時) & "日" & "   "

                Else
                    If str宿泊FLG = True Then
                    Else
                        str全部 &= "" & fc.d日付関係.時間HM(irow.サービス開始日時) & " ～ " & fc.d日付関係.時間HM(irow.サービス終了日時) & "   "
                    End If
                End If

                If irow.Is保険外_スケジュール Then
                    Dim iv As cデータ_登録_保険外サービスBase = Nothing
                    ' Compares year and month as an integer. 2019-09 gives 201909 and uses the
                    ' older catalogue; 201910 and later use the _201910 catalogue. A code missing
                    ' from the catalogue adds nothing.
                    If fc.d日付関係.西暦YM_Int(irow.サービス開始日時) < 201910 Then
                        iv = mCashManager.Get保険外サービス情報(irow.対象_99_保険外コード)
                    Else
                        iv = mCashManager.Get保険外サービス情報_201910(irow.対象_99_保険外コード)
                    End If
                    If Not iv Is Nothing Then
                        str全部 &= irow.対象_99_保険外コード & " " & iv.課金名称
                    End If
                Else
                    ' Insurance entries show the two-character type, the service code and its
                    ' name, but only when no medical-care data is attached.
                    If irow._医療_月間DB_データ Is Nothing Then

                        str全部 &= "" & Mid(irow.対象_サービス種類, 1, 2) & irow.対象_サービスコード & " " & irow.サービスコード名称
                    End If

                End If


                Dim str改行 As String = vbCr & "    "
                Dim str担当者 As String = ""
                ' In service-provision mode, up to two staff members are listed, each on an
                ' indented new line. Otherwise the office name and phone are shown.
                If fc.Isサービス提供モード Then

                    Dim c_1 As cデータ_ログイン = Nothing
                    ' A staff ID that the cache resolves to an empty SyokuinCode is skipped.
                    If "" <> irow.担当者_ID1 Then
                        c_1 = mCashManager.Get職員情報(irow.担当者_ID1)
                        If "" <> c_1.SyokuinCode Then
                            str担当者 &= str改行
                            str担当者 &= " 担当:" & c_1.Sei & " " & c_1.Mei
                            str担当者 &= " 携帯:" & IIf("" = c_1.KeitaiTel, "(なし)", c_1.KeitaiTel)
                        End If
                    End If
                    If "" <> irow.担当者_ID2 Then
                        c_1 = mCashManager.Get職員情報(irow.担当者_ID2)
                        If "" <> c_1.SyokuinCode Then
                            If "" <> str担当者 Then str担当者 &= str改行
                            str担当者 &= " 担当:" & c_1.Sei & " " & c_1.Mei
                            str担当者 &= " 携帯:" & IIf("" = c_1.KeitaiTel, "(なし)", c_1.KeitaiTel)
                        End If
                    End If

                    If "" <> str担当者 Then str全部 &= str担当者


                Else

                    str全部 &= "" & vbCr & "事業所名：" & irow.表示用_事業所名(irow.対象_サービス種類) & " TEL：" & irow.表示用_事業所TEL


                End If



            End If


        Next

        ToolTip1.Show(str全部, picスケジュール1, e.X + 5, e.Y + 10)
    End Sub

    ''' <summary>
    ''' Returns the entries in the row under (x, y) whose drawn span contains x, topmost first. An
    ''' in-room entry is returned only when nothing else is hit.
    ''' </summary>
    Private Function findスケジュール_リスト(ByVal x As Integer, ByVal y As Integer) As List(Of c月間DB_データ)
        findスケジュール_リスト = New List(Of c月間DB_データ)


        Dim intY As Integer
        Dim idata As c月間DB_データ = Nothing

        Dim iY As Integer = Fix(y / Me.mTimeHeight)
        Dim iIndex As Integer = Me.VScrollBar1.Value + iY

        ' A point outside the rows that hold data returns an empty list, never Nothing, so callers
        ' can read Count straight away.
        If iIndex < 0 OrElse Me.Items.Count <= iIndex Then
            Exit Function
        End If


        ' Walks backwards because later entries are painted over earlier ones, so the entry the
        ' user sees on top is found first.
        For intY = Me.Items(iIndex).スケジュール_リスト.Count - 1 To 0 Step -1

            '月間スケジュール毎に処理
            Dim iData_Riyou As c月間DB_データ

            Dim i計算_座標_XY_横幅_時間 As Integer = 0
            Dim i計算_座標_XY_横幅_幅 As Integer = 0
            iData_Riyou = Me.Items(iIndex).スケジュール_リスト(intY)
            With iData_Riyou

                ' Uses the same span calculation as painting, so the hit areas match the drawn
                ' buttons. Period entries cover the full width and are hit at any x.
                Call calc時間To座標Left_Width(.Is期間あり_スケジュール, .サービス開始日時, .サービス終了日時, i計算_座標_XY_横幅_時間, i計算_座標_XY_横幅_幅)

                ' Both edges count as inside, matching the button drawn from x to x + width.
                If i計算_座標_XY_横幅_時間 <= x AndAlso x <= i計算_座標_XY_横幅_時間 + i計算_座標_XY_横幅_幅 Then

                    ' In-room entries sit under the others, so they are held back. When several
                    ' match, the last one kept is the one nearest the front of the list.
                    If iData_Riyou.Is居住スケジュール_在室中 = True Then
                        idata = iData_Riyou
                    Else
                        findスケジュール_リスト.Add(iData_Riyou)
                    End If
                End If
            End With
        Next

        ' The in-room entry is returned only on its own; when other entries were hit it is
        ' dropped.
        If idata IsNot Nothing Then
            If 0 = findスケジュール_リスト.Count Then
                findスケジュール_リスト.Add(idata)
                Return findスケジュール_リスト
            End If
        End If

    End Function

    Private Sub picスケジュール1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picスケジュール1.Paint


        '2018/04/19 小規模多機能では在室中もスケジュール表示で行う
        '小規模多機能では上下（ペア）に横表示を行う在室と在室以外
        '上段 :在室
        '下段 :在室以外の通常スケジュール


        If fc._Isデザインモード() = True Then
            Exit Sub
        End If


        ' Painting order: the grid first, then for each visible row the in-room entries, and then
        ' all other entries on top of them.
        Dim d As Graphics = e.Graphics


        Dim g3DData As New g3D_Data
        g3DData.Isグラデーション = False
        g3DData.表面色 = Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        g3DData.明影色 = Color.White
        g3DData.暗影色 = Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))

        fc.gグラフィック関係.draw3D矩形(d, 0, 0, Me.picスケジュール1.Width - 1, Me.picスケジュール1.Height - 1, g3DData)

        Dim x As Integer
        Dim y As Integer

        Dim tmpHeightHensu As Integer

        ' Light lines at each row boundary, followed below by dark lines one pixel higher, which
        ' gives each cell an embossed edge.
        For cnt As Integer = 1 To Me.m表示利用者数 - 1
            '横線
            tmpHeightHensu = (cnt * Me.mTimeHeight)

            fc.gグラフィック関係.draw直線(d, 0, tmpHeightHensu, Me.picスケジュール1.Width - 1 - 1, tmpHeightHensu, g3DData.明影色, 1)
        Next

        ' Vertical grid lines go at each hour boundary, 23 of them, using the same light and dark
        ' pair.
        For cnt As Integer = 1 To 23
            Dim i縦線間隔 As Integer = cnt * Me.mTimeWidth
            fc.gグラフィック関係.draw直線(d, i縦線間隔, 0, i縦線間隔, Me.picスケジュール1.Height - 1 - 1, g3DData.明影色, 1)
        Next

        For cnt As Integer = 1 To Me.m表示利用者数 - 1
            y = (cnt * Me.mTimeHeight) - 1
            fc.gグラフィック関係.draw直線(d, 0, y, Me.picスケジュール1.Width - 1, y, g3DData.暗影色, 1)
        Next

        For cnt As Integer = 1 To 23
            x = (cnt * Me.mTimeWidth) - 1
            fc.gグラフィック関係.draw直線(d, x, 0, x, Me.picスケジュール1.Height - 1, g3DData.暗影色, 1)
        Next

        Dim y2 As Integer
        Dim x2 As Integer

        ' A light dot at each corner where a row bottom meets an hour line, including the right
        ' and bottom edges.
        For cnt As Integer = 1 To Me.m表示利用者数
            y2 = (cnt * Me.mTimeHeight) - 1
            For cnt2 As Integer = 1 To 24
                x2 = (cnt2 * Me.mTimeWidth) - 1
                fc.gグラフィック関係.draw点(d, x2, y2, g3DData.明影色)
            Next
        Next


        If fc._Isデザインモード() = True Then
            Exit Sub
        End If


        Dim iフォント As New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        ' Only the 27 visible rows starting at the scroll value are drawn. Rows past the end of
        ' Items are skipped.
        For iY As Integer = 0 To Me.m表示利用者数 - 1

            Dim iIndex As Integer = Me.VScrollBar1.Value + iY

            If iIndex >= Me.Items.Count Then
                Continue For
            End If

            ' Pass 1 draws the in-room entries and pass 2 the rest, so the other entries always
            ' sit on top of the in-room row.
            Dim i在室 As Integer = 1
            Do While (i在室 <= 2)

                Dim iIs在室 As Boolean = True
                If 2 = i在室 Then
                    iIs在室 = False
                End If

                If fc.Is小規模多機能版_認証済み Then
                    ' In 小規模多機能 mode the list is sorted by the entries' own default order on each
                    ' pass, which changes Items for later hit tests too.
                    Call Me.Items(iIndex).スケジュール_リスト.Sort()
                    '宿泊のスケジュールを上段の下部に持ってくる
                    Dim riyou As New List(Of c月間DB_データ)
                    ' Moves subtype 3 (宿泊) entries to the front while keeping their order. [A, S1,
                    ' B, S2] collects S2 and S1, and inserting each at 0 gives [S1, S2, A, B], so
                    ' they are drawn first and later entries cover them.
                    For ari As Integer = Me.Items(iIndex).スケジュール_リスト.Count - 1 To 0 Step -1
                        Dim rScd As c月間DB_データ = Me.Items(iIndex).スケジュール_リスト.Item(ari)
                        If 3 = fc.ToInt(rScd.対象_7X_小規模多機能_サービス種別) Then
                            riyou.Add(rScd)
                            Me.Items(iIndex).スケジュール_リスト.RemoveAt(ari)
                        End If
                    Next
                    For Each rScd As c月間DB_データ In riyou
                        Me.Items(iIndex).スケジュール_リスト.Insert(0, rScd)
                    Next
                End If

                For Each data As c月間DB_データ In Me.Items(iIndex).スケジュール_リスト
                    If iIs在室 = True Then
                        If data.Is居住スケジュール_在室中 = False Then
                            Continue For
                        End If
                    Else
                        If data.Is居住スケジュール_在室中 = True Then
                            Continue For
                        End If
                    End If

                    Dim i計算_座標_XY_横幅_時間 As Integer = 0
                    Dim i計算_座標_XY_横幅_幅 As Integer = 0
                    Dim i幅 As Integer = 0


                    x = 0


                    y = (iY * Me.mTimeHeight)
                    i幅 = Me.mTimeHeight - 1

                    With data

                        Dim ssカラー As String = Mid(.対象_サービス種類, 1, 2)
                        ' Welfare-equipment rows, 地域密着型 initial-addition rows and basic
                        ' night-visit rows have no time bar and are never drawn.
                        If .Is福祉用具 = True OrElse .Is地域密着型_7X_初期加算行 Then
                            Continue For
                        End If

                        If .Is夜間訪問_基本 = True Then
                            Continue For
                        End If


                        ' Maps 小規模多機能 subtypes 1, 2, 6 and 3 to the codes 15, 11, 13 and 21. This
                        ' only decides which colour branch is taken below; the Case Else colours
                        ' still come from the entry's own service type.
                        If fc.Is小規模多機能版_認証済み = True Then
                            Select Case fc.ToInt(.対象_7X_小規模多機能_サービス種別)
                                Case 1
                                    '通所介護
                                    ssカラー = "15"
                                Case 2
                                    '訪問介護
                                    ssカラー = "11"
                                Case 6
                                    '訪問看護
                                    ssカラー = "13"
                                Case 3
                                    '宿泊
                                    ssカラー = "21"
                                Case Else

                            End Select
                        End If

                        ' Converts the entry's times to a left edge and width. Row height is
                        ' mTimeHeight - 1, so a button does not cover the grid line below it.
                        Call calc時間To座標Left_Width(.Is期間あり_スケジュール, .サービス開始日時, .サービス終了日時, i計算_座標_XY_横幅_時間, i計算_座標_XY_横幅_幅)
                        x = i計算_座標_XY_横幅_時間
                        Dim i横幅 As Integer = i計算_座標_XY_横幅_幅

                        g3DData.文字フォント = iフォント
                        g3DData.文字色 = Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
                        g3DData.文字表示位置 = en.表示位置.ＭＣ

                        Dim sName As String = .表示用_事業所名(.対象_サービス種類)
                        ' Non-insurance entries are labelled with the charge name from the
                        ' catalogue for their year and month. Other entries keep the office name,
                        ' with a 【宿泊】 or 【短期】 prefix for subtypes 3 and 8.
                        If .Is保険外_スケジュール Then
                            Dim iv As cデータ_登録_保険外サービスBase = Nothing
                            If fc.d日付関係.西暦YM_Int(.サービス開始日時) < 201910 Then
                                iv = mCashManager.Get保険外サービス情報(.対象_99_保険外コード)
                            Else
                                iv = mCashManager.Get保険外サービス情報_201910(.対象_99_保険外コード)
                            End If
                            If Not iv Is Nothing Then
                                sName = iv.課金名称
                            End If
                        Else
                            If Is複合型サービス版_認証済み = True OrElse fc.Is小規模多機能版_認証済み Then
                                If 3 = fc.ToInt(.対象_7X_小規模多機能_サービス種別) Then
                                    sName = "【宿泊】" & sName
                                ElseIf 8 = fc.ToInt(.対象_7X_小規模多機能_サービス種別) Then
                                    sName = "【短期】" & sName
                                End If
                            End If
                        End If

                        ' Removes one character at a time until the text fits the button width. It
                        ' stops at two characters even if they still overflow, so a very narrow
                        ' button keeps a stub of text.
                        Do While (2 < sName.Length)

                            Dim iSize As SizeF = fc.gグラフィック関係.calc文字列_高さと幅(d, sName, iフォント)
                            If iSize.Width < i横幅 Then
                                Exit Do
                            End If

                            sName = Mid(sName, 1, Len(sName) - 1)
                        Loop

                        g3DData.文字列 = sName

                        ' Types 6 to 9 use the room colours with the light and dark shades swapped
                        ' relative to type 5, and a fixed label. Type 5 uses half transparency and
                        ' the label 在室. Anything else gets per-service colours, or the medical
                        ' visiting-nurse colours for 訪看 receipt rows.
                        Select Case fc.ToInt(ssカラー)
                            Case 6
                                g3DData.表面色 = Me.Color部屋表面色(en.部屋情報_性別.両方, en.定義_透明度.カラー)
                                g3DData.明影色 = Me.Color部屋暗影色(en.部屋情報_性別.両方, en.定義_透明度.カラー)
                                g3DData.暗影色 = Me.Color部屋明影色(en.部屋情報_性別.両方, en.定義_透明度.カラー)
                                If 0 < InStr(.対象_サービス種類, "不在") Then
                                    g3DData.文字列 = "面会"
                                Else
                                    If 0 < InStr(.対象_サービス種類, "在宅") Then
                                        g3DData.文字列 = "面会"

                                    Else
                                        g3DData.文字列 = "面会"
                                    End If
                                End If

                            Case 7
                                g3DData.表面色 = Me.Color部屋表面色(en.部屋情報_性別.両方, en.定義_透明度.カラー)
                                g3DData.明影色 = Me.Color部屋暗影色(en.部屋情報_性別.両方, en.定義_透明度.カラー)
                                g3DData.暗影色 = Me.Color部屋明影色(en.部屋情報_性別.両方, en.定義_透明度.カラー)
                                If 0 < InStr(.対象_サービス種類, "不在") Then
                                    g3DData.文字列 = "受診"
                                Else
                                    If 0 < InStr(.対象_サービス種類, "在宅") Then
                                        g3DData.文字列 = "受診"
                                    Else
                                        g3DData.文字列 = "受診"
                                    End If
                                End If

                            Case 8
                                g3DData.表面色 = Me.Color部屋表面色(en.部屋情報_性別.両方, en.定義_透明度.カラー)
                                g3DData.明影色 = Me.Color部屋暗影色(en.部屋情報_性別.両方, en.定義_透明度.カラー)
                                g3DData.暗影色 = Me.Color部屋明影色(en.部屋情報_性別.両方, en.定義_透明度.カラー)
                                If 0 < InStr(.対象_サービス種類, "不在") Then
                                    g3DData.文字列 = "外出"
                                Else
                                    If 0 < InStr(.対象_サービス種類, "在宅") Then
                                        g3DData.文字列 = "外出"
                                    Else
                                        g3DData.文字列 = "外出"
                                    End If
                                End If

                            Case 9
                                g3DData.表面色 = Me.Color部屋表面色(en.部屋情報_性別.両方, en.定義_透明度.カラー)
                                g3DData.明影色 = Me.Color部屋暗影色(en.部屋情報_性別.両方, en.定義_透明度.カラー)
                                g3DData.暗影色 = Me.Color部屋明影色(en.部屋情報_性別.両方, en.定義_透明度.カラー)
                                If 0 < InStr(.対象_サービス種類, "不在") Then
                                    g3DData.文字列 = "外泊"
                                Else
                                    If 0 < InStr(.対象_サービス種類, "在宅") Then
                                        g3DData.文字列 = "外泊"
                                    Else
                                        g3DData.文字列 = "外泊"
                                    End If
                                End If

                            Case 5

                                g3DData.表面色 = Me.Color部屋表面色(en.部屋情報_性別.両方, en.定義_透明度.二分の一)
                                g3DData.明影色 = Me.Color部屋明影色(en.部屋情報_性別.両方, en.定義_透明度.二分の一)
                                g3DData.暗影色 = Me.Color部屋暗影色(en.部屋情報_性別.両方, en.定義_透明度.二分の一)
                                g3DData.文字列 = "在室"

                            Case Else
                                If .Is訪看レセプトの行 = False Then
                                    g3DData.表面色 = PropIni_.SS_FaceColor(Mid(.対象_サービス種類, 1, 2))
                                    g3DData.明影色 = PropIni_.SS_BrightShadowColor(Mid(.対象_サービス種類, 1, 2))
                                    g3DData.暗影色 = PropIni_.SS_DarkShadowColor(Mid(.対象_サービス種類, 1, 2))
                                Else
                                    g3DData.表面色 = mAdo_Welnolio.医療訪問看護_ボタン表面色
                                    g3DData.明影色 = mAdo_Welnolio.医療訪問看護_ボタン左上色
                                    g3DData.暗影色 = mAdo_Welnolio.医療訪問看護_ボタン右下色
                                End If

                        End Select

                        fc.gグラフィック関係.draw3Dボタン(d, x, y, x + i横幅, y + i幅, g3DData)

                        ' The selected entry is found with Equals against the first selected
                        ' element and outlined in blue, one pixel inside the button.
                        If 0 < Me.mSelectedスケジュール_リスト.Count AndAlso data.Equals(Me.mSelectedスケジュール_リスト(0)) Then
                            fc.gグラフィック関係.draw四角形(d, x + 1, y, (x + i横幅) - 1 - 0, y + i幅 - 1, Color.Blue, 1)
                        End If

                    End With

                Next

                i在室 += 1
            Loop

        Next


        iフォント.Dispose()


    End Sub

    ''' <summary>
    ''' Maps a start and end time to pixels relative to the grid's left edge. A start before the
    ''' window is clamped to the window start; the end is not clamped, so the width can run past the
    ''' picture, where drawing is clipped.
    ''' </summary>
    Private Sub calc時間To座標Left_Width(ByVal isKikan As Boolean, ByVal kaisiBi As Date, ByVal syuryoBi As Date, ByRef left As Integer, ByRef width As Integer)

        ' The window start is 対象日 at mビュー_開始時間 o'clock, the same origin as the background
        ' double-click and the marker.
        Dim iタイムスタート As DateTime = DateJp.CDate(fc.d日付関係.西暦YMD(Me.対象日) & " " & Me.mビュー_開始時間 & ":0:0")

        Dim iStart As DateTime
        Dim iEnd As DateTime

        Dim idiff As Long

        iStart = kaisiBi

        If iStart < iタイムスタート Then
            iStart = iタイムスタート
        End If

        idiff = DateDiff(DateInterval.Minute, iタイムスタート, iStart)
        If isKikan = True Then
            idiff = 0
        End If
        ' With a 0:00 window at 0.4667 px/min, 9:30–11:00 gives left 570 × 0.4667 = 266 and width
        ' 90 × 0.4667 = 42. An entry from the previous evening to 07:00 is clamped to give left 0
        ' and width 196.
        left = CInt((idiff) * Me.m1分当りのドット数)

        iEnd = syuryoBi
        ' Measured from the clamped start, so the part of an entry before the window adds no
        ' width.
        idiff = DateDiff(DateInterval.Minute, iStart, iEnd)
        width = CInt((idiff) * Me.m1分当りのドット数)
        ' Period entries ignore their times and fill the whole row.
        If isKikan = True Then
            width = Me.picスケジュール1.Width
        End If

    End Sub

    ''' <summary>
    ''' Draws the marker as a thin blue strip. Its position comes from Set時間軸 moving the picture box
    ''' itself.
    ''' </summary>
    Private Sub pic時間軸_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pic時間軸.Paint

        Dim d As Graphics = e.Graphics
        fc.gグラフィック関係.draw四角形(d, 0, 0, 1, pic時間軸.Height, Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(255, Byte), Integer)), 1)
        fc.gグラフィック関係.draw直線(d, 2, 0, 2, pic時間軸.Height, Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(192, Byte), Integer)), 1)

    End Sub

    ''' <summary>
    ''' Shows the marker at the given time when it falls inside the 24-hour window that starts at
    ''' mビュー_開始時間, and hides it otherwise.
    ''' </summary>
    Public Sub Set時間軸(ByVal i指定時刻 As DateTime)

        Dim iStart As DateTime
        Dim iEnd As DateTime
        Dim idiff As Long

        iStart = DateJp.CDate(fc.d日付関係.西暦YMD(Me.対象日) & " " & Me.mビュー_開始時間 & ":0:0")
        ' The window ends one hour before the start hour, at :59:59.
        Dim ihour As Integer = Me.mビュー_開始時間 - 1
        If ihour < 0 Then ihour = 23
        ' For start 0 the end is the same day at 23:59:59. For start 6 it is the next day at
        ' 05:59:59, and DateSerial rolls a day past month end into the next month.
        iEnd = DateJp.CDate(DateSerial(fc.d日付関係.西暦Y_Int(iStart), fc.d日付関係.西暦M_Int(iStart), fc.d日付関係.日付D_Int(iStart) + If(Me.mビュー_開始時間 = 0, 0, 1)) & " " & ihour & ":59:59")

        If iStart > i指定時刻 OrElse i指定時刻 > iEnd Then
            pic時間軸.Visible = False
        Else
            '時間軸を表示して位置を修正する
            Dim ipic As System.Windows.Forms.PictureBox
            Dim iLeft As Integer

            ipic = pic時間軸
            ' Uses the same minutes-to-pixels scale as the schedule buttons, offset by the grid's
            ' Left so that the marker lines up with them.
            idiff = DateDiff(DateInterval.Minute, iStart, i指定時刻)
            iLeft = CInt((idiff) * Me.m1分当りのドット数)
            ipic.Left = picスケジュール1.Left + iLeft
            ipic.Visible = True
        End If

    End Sub


    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged


        picスケジュール1.Refresh()
        pic氏名1.Refresh()

    End Sub

    Private Sub Myビュー_日常業務デイ_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

    End Sub

    Private Sub Panel1_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseWheel
        ' A wheel event outside the control's bounds hands focus back to the parent and does not
        ' scroll.
        If e.X < 0 OrElse e.X > Me.Width Then
            Me.Parent.Focus()
            Return
        ElseIf e.Y < 0 OrElse e.Y > Me.Height Then
            Me.Parent.Focus()
            Return
        End If

        ' Each 120-unit notch moves one row, and wheeling up (positive Delta) scrolls towards the
        ' first row.
        Dim iCnt As Integer = (CInt((e.Delta * 1) / 120) * -1) + Me.VScrollBar1.Value
        If iCnt < Me.VScrollBar1.Minimum Then iCnt = Me.VScrollBar1.Minimum
        ' Clamps the value so that a full page stays visible. With 40 rows, Maximum 39 and
        ' LargeChange 27 limit it to 13, showing rows 13 to 39.
        If iCnt + Me.VScrollBar1.LargeChange > Me.VScrollBar1.Maximum + 1 Then
            iCnt = Me.VScrollBar1.Maximum - Me.VScrollBar1.LargeChange + 1
        End If
        Me.VScrollBar1.Value = iCnt

    End Sub

End Class
