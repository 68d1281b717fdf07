' Shows one target date as a scrollable board of rooms. Each room takes one 17-pixel row, with a
' left header of merged floor buttons, room buttons and an occupancy count, and a right grid of up
' to four bed cells. Each bed cell shows the user's name and a move-in or move-out tag. The nested
' data class builds the room list from bed codes, stays and reservation days, and it also answers
' free-bed counts and floor choices. A caller sets 対象日 and the filter fields, then assigns Items.
' The setter sorts that list in place and builds the filtered 表示用_Items, which every paint,
' tooltip and hit-test handler indexes with the scrollbar value plus the row under the pointer;
' changing a filter later needs a Refresh call to rebuild it.
Imports FCLib

Public Class Myビュー_施設利用管理_対象日の部屋別
    ''' <summary>
    ''' Wording spliced into captions, status tags and tooltips. The constructor switches both to
    ''' 入居/退居 when fc.Is生活介護版 or fc.Is居住モード is set.
    ''' </summary>
    Private mConst_入所または入居 As String = "入所"
    Private mConst_退所または退居 As String = "退所"

    ''' <summary>
    ''' Filter settings are read only when 表示用_Items is rebuilt, either by the Items setter or by
    ''' Refresh. 絞込み_フロア情報 is compared with 建物情報 &amp; vbTab &amp; フロア, the value format produced by
    ''' Makeフロア情報リスト. Because VB string equality treats Nothing as "", an unset field means no floor
    ''' filter.
    ''' </summary>
    Public 絞込み_フロア情報 As String
    Public 絞込み_利用中 As Boolean
    Public 絞込み_未利用 As Boolean
    Public 絞込み_本日入所 As Boolean
    Public 絞込み_本日退所 As Boolean
    Public 絞込み_本日外泊 As Boolean

    ''' <summary>
    ''' Number of bed columns in the grid. Every branch returns 4, and the constructor divides the
    ''' per-day width by it to get the column width.
    ''' </summary>
    Public ReadOnly Property 部屋あたりの最高_表示ベッド数 As Integer
        Get
            If fc.Is生活介護版 OrElse fc.Is老健版 OrElse fc.Is特養版 Then
                Return 4
            End If
            '
            Return 4
        End Get
    End Property

    ''' <summary>
    ''' Total bed records across all filtered rows, including rows scrolled out of view; 0 before
    ''' any list has been set.
    ''' </summary>
    Public ReadOnly Property 表示中_ベッド数 As Integer
        Get
            If Me.表示用_Items Is Nothing Then
                Return 0
            End If
            Dim c As Integer = 0
            For Each data As Myビュー_予約管理_日付別_Data In Me.表示用_Items
                If data.ベッド情報リスト IsNot Nothing Then
                    c += data.ベッド情報リスト.Count
                End If
            Next
            '
            Return c
        End Get
    End Property

    ''' <summary>
    ''' Raised by a double click on the schedule panel, and only while Clickスケジュール holds a row.
    ''' </summary>
    Public Event _MyスケジュールDoubleClick(sender As Myビュー_施設利用管理_対象日の部屋別, Selected月間スケジュール As Myビュー_施設利用管理_対象日の部屋別.Myビュー_予約管理_日付別_Data)
    Private mItems As List(Of Myビュー_予約管理_日付別_Data)
    ''' <summary>
    ''' Full, unfiltered room list. In design mode the getter returns Nothing and the setter does
    ''' nothing; otherwise the getter creates an empty list on first use.
    ''' </summary>
    Public Property Items As List(Of Myビュー_予約管理_日付別_Data)
        Get
            If fc._Isデザインモード() Then
                Return Nothing
            End If
            '
            If mItems Is Nothing Then mItems = New List(Of Myビュー_予約管理_日付別_Data)
            '
            Return mItems
        End Get
        Set(value As List(Of Myビュー_予約管理_日付別_Data))
            If fc._Isデザインモード() Then Exit Property
            '
            If mItems Is Nothing Then mItems = New List(Of Myビュー_予約管理_日付別_Data)
            ' A Nothing value is ignored and leaves the current list and selection as they were.
            If value Is Nothing Then Exit Property
            '
            Me.Click利用者 = ""
            Me.Clickスケジュール = Nothing
            '
            If Not (value.Count = mItems.Count) Then
                mItems = New List(Of Myビュー_予約管理_日付別_Data)
                '
                With Me.VScrollBar1 '
                    .Value = 0
                    .LargeChange = m表示部屋数
                    .Maximum = Math.Max(.Minimum, value.Count - 1)
                    .Enabled = (.LargeChange <= .Maximum)
                End With
            End If
            ' The caller's list object itself is kept and sorted in place, so the caller sees the
            ' new order. The sort by building, floor and room keeps rows of one floor adjacent,
            ' which the grouped header painting relies on.
            mItems = value
            '
            mItems.Sort(New sort部屋情報Data())
            ' Rebuilds the filtered rows at once, using the current filter fields.
            Me.表示用_Items = mItems
        End Set
    End Property

    Private m表示用_Items As List(Of Myビュー_予約管理_日付別_Data)
    ''' <summary>
    ''' Filtered rows. Paint, tooltip and hit-test code index them by scrollbar value plus visible
    ''' row number.
    ''' </summary>
    Private Property 表示用_Items As List(Of Myビュー_予約管理_日付別_Data)
        Get
            If fc._Isデザインモード() Then
                Return Nothing
            End If
            Return m表示用_Items
        End Get
        Set(value As List(Of Myビュー_予約管理_日付別_Data))
            ' Always builds a fresh list, so an earlier result is never changed in place; value
            ' must not be Nothing, because it is enumerated directly.
            m表示用_Items = New List(Of Myビュー_予約管理_日付別_Data)
            For Each od As Myビュー_予約管理_日付別_Data In value
                ' With no filter set at all, every room passes.
                If "" = Me.絞込み_フロア情報 AndAlso Me.絞込み_利用中 = False AndAlso Me.絞込み_未利用 = False AndAlso Me.絞込み_本日入所 = False AndAlso Me.絞込み_本日退所 = False AndAlso Me.絞込み_本日外泊 = False Then
                    m表示用_Items.Add(od)
                    Continue For
                End If
                ' The floor filter runs first, so a room on another building or floor is dropped
                ' before any bed is checked.
                If Not "" = Me.絞込み_フロア情報 AndAlso Not Me.絞込み_フロア情報 = (od.建物情報 & vbTab & od.フロア) Then
                    Continue For
                End If
                ' The enabled bed filters are combined with AND: each must find at least one
                ' matching bed in the room. b is reset before each filter so one filter's hit does
                ' not carry over. A room with no bed list is scanned as an empty list, so it fails
                ' every enabled bed filter.
                Dim b As Boolean = False
                If 絞込み_利用中 Then
                    For Each b談話メモ As Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data In If(od.ベッド情報リスト, New List(Of Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data)())
                        Select Case b談話メモ.利用者_状態
                            ' A bed counts as in use when its stored state is 男性, 女性, 入所日 or 退所日.
                            Case en.部屋情報_利用者_状態.男性, en.部屋情報_利用者_状態.女性, _
                            en.部屋情報_利用者_状態.入所日, en.部屋情報_利用者_状態.退所日
                                b = True
                        End Select
                        If b Then
                            Exit For
                        End If
                    Next
                    If Not b Then Continue For
                End If
                b = False
                If 絞込み_未利用 Then
                    For Each ovベッド情報 As Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data In If(od.ベッド情報リスト, New List(Of Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data)())
                        If en.部屋情報_利用者_状態.未利用 = ovベッド情報.利用者_状態 Then
                            b = True
                            Exit For
                        End If
                    Next
                    If Not b Then Continue For
                End If
                b = False
                If 絞込み_本日入所 Then
                    For Each oベッド情報 As Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data In If(od.ベッド情報リスト, New List(Of Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data)())
                        ' Dates are compared as 西暦YMD strings, so a time of day on either side
                        ' does not matter.
                        If fc.d日付関係.西暦YMD(oベッド情報.利用開始日) = fc.d日付関係.西暦YMD(対象日) Then
                            b = True
                            Exit For
                        End If
                    Next
                    If Not b Then Continue For
                End If
                b = False
                If 絞込み_本日退所 Then
                    For Each oベッド情報 As Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data In If(od.ベッド情報リスト, New List(Of Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data)())
                        If fc.d日付関係.西暦YMD(oベッド情報.利用終了日) = fc.d日付関係.西暦YMD(対象日) Then
                            b = True
                            Exit For
                        End If
                    Next
                    If Not b Then Continue For
                End If
                '
                m表示用_Items.Add(od)
            Next
        End Set
    End Property
    '
    Public Sub Refresh()
        ' Re-applies the filter fields to the full list before repainting, so callers change the
        ' 絞込み fields and then call this.
        Me.表示用_Items = Me.Items
        Me.picゲージ.Refresh()
        Me.pic見出し1.Refresh()
        Me.picスケジュール1.Refresh()
    End Sub
    '
    Private m列の幅 As Integer = 0
    ''' <summary>
    ''' Pixel metrics shared by all paint and hit-test code. A row is 17 pixels high and 23 rows are
    ''' visible; the constructor sets the column width. The row under a mouse position is Fix(y /
    ''' m行の高さ) plus the scrollbar value.
    ''' </summary>
    Private m行の高さ As Integer = 17
    Private m表示部屋数 As Integer = 0
    Private m1日当りのドット数 As Double
    ''' <summary>
    ''' Widths of the floor and room header columns. pic部屋1_Paint resets them to 60 and 110 on every
    ''' paint, and the header tooltip uses their sum, 170, as the left edge of its active area.
    ''' </summary>
    Private m見出し_フロアWidth As Integer = 60
    Private m見出し_部屋Width As Integer = 110
    '
    Private Sub Myビュー_日常業務デイ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Sets wording, metrics and the layout of every child control in code, then the target date.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        If fc.Is生活介護版 OrElse fc.Is居住モード Then
            mConst_入所または入居 = "入居"
            mConst_退所または退居 = "退居"
        End If
        ' Worked numbers: 682 / 4 = 170.5, which CInt rounds to the even 170. Each bed column is
        ' therefore 170 pixels, and the four columns take 680.
        m表示部屋数 = 23
        m1日当りのドット数 = 682 '124 * 5 + 62
        m列の幅 = CInt(m1日当りのドット数 / 部屋あたりの最高_表示ベッド数)

        Dim w見出し_Width As Integer = 211
        m見出し_フロアWidth = 60
        m見出し_部屋Width = 102

        ' Total width is the header's 211, plus the scrollbar width, plus 680 for the bed columns.
        Dim nuW As Integer = w見出し_Width + Me.VScrollBar1.Width + m列の幅 * 部屋あたりの最高_表示ベッド数
        '
        With Me.picゲージ
            .Left = 0
            .Width = nuW
            .Top = 0
            .Height = 19
        End With
        ' The height fits exactly 23 rows under the caption bar: 17 × 23 + 19 = 410 pixels.
        Dim nuH As Integer = (m行の高さ * m表示部屋数) + Me.picゲージ.Height
        With Me
            .Width = nuW
            .Height = nuH
            .BackColor = Color.FromArgb(215, 215, 215)
        End With
        '
        With Me.Panel1 '＜=優先順位重要====================================
            ' Each block below takes its position or size from the control set just before it.
            ' Panel1 follows picゲージ, pic見出し1 follows Panel1, picスケジュール1 follows pic見出し1, and the
            ' scrollbar follows picスケジュール1, so reordering the blocks changes the layout.
            .Left = 0 : .Width = nuW
            .Top = Me.picゲージ.Height
            .Height = nuH - .Top
            .BackColor = Color.FromArgb(215, 215, 215)
        End With
        '
        With Me.pic見出し1
            .Left = 0 : .Top = 0
            .Height = Me.Panel1.Height
            .Width = w見出し_Width
        End With
        '
        With Me.picスケジュール1
            .Left = Me.pic見出し1.Width : .Top = Me.pic見出し1.Top
            ' The schedule panel fills whatever width remains after the header and the scrollbar.
            .Width = nuW - .Left - Me.VScrollBar1.Width : .Height = Me.pic見出し1.Height
        End With
        '
        With Me.VScrollBar1
            .Left = 893 : .Top = Me.pic見出し1.Top
            .Height = Me.picスケジュール1.Height
            .Value = 0
            .Minimum = 0
            ' This LargeChange of Fix(23 / 2) = 11 lasts only until the Items setter sees a
            ' different count and sets it to 23. The bar starts disabled.
            .LargeChange = Microsoft.VisualBasic.Fix(m表示部屋数 / 2)
            .SmallChange = 1
            .Enabled = False
            .BringToFront()
        End With
        '
        If fc._Isデザインモード() Then
            ' At design time the clock is used; at run time the working day comes from
            ' fc.d日付関係.当日(False). The 対象日 setter strips the time in both cases.
            Me.対象日 = Now
        Else
            Me.対象日 = fc.d日付関係.当日(False)
        End If
    End Sub
    ''' <summary>
    ''' Draws the caption bar: a gradient fill, a one-pixel line along the bottom edge, and three
    ''' captions at x = 10, 120 and 540. The last caption uses the current move-in wording.
    ''' </summary>
    Private Sub picゲージ_Paint(sender As Object, e As PaintEventArgs) Handles picゲージ.Paint
        Dim g As Graphics = e.Graphics
        Dim x As Integer = 0
        Dim c項目半行分_Height As Integer = 4
        fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, Me.picゲージ.Width, Me.picゲージ.Height, Color.FromArgb(216, 220, 224), Color.FromArgb(231, 235, 238))
        fc.gグラフィック関係.draw直線(g, 0, Me.picゲージ.Height - 1, Me.picゲージ.Width, Me.picゲージ.Height - 1, Color.FromArgb(39, 160, 241), 1)
        x = 10 : fc.gグラフィック関係.draw文字列(g, x, c項目半行分_Height, "フロア", Color.Black)
        x = 120 : fc.gグラフィック関係.draw文字列(g, x, c項目半行分_Height, "部屋", Color.Black)
        '
        x = 120 + 420 : fc.gグラフィック関係.draw文字列(g, x, c項目半行分_Height, mConst_入所または入居 & "状況", Color.Black)
    End Sub

    Private Sub pic部屋1_MouseLeave(sender As Object, e As EventArgs)
        Me.ToolTip1.Hide(Me.pic見出し1) '☆前のツールチップが残らないように 
    End Sub

    ''' <summary>
    ''' Shows the room name as a tooltip while the pointer is over the occupancy column of a data
    ''' row. Example: y = 40 gives row Fix(40 / 17) = 2, and with the scrollbar at 5 the name comes
    ''' from 表示用_Items(7).
    ''' </summary>
    Private Sub pic部屋1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pic見出し1.MouseMove
        Dim ix2 As Integer = Fix(e.Y / m行の高さ)
        Dim xB1 As Integer = Me.VScrollBar1.Value + ix2
        ' Rows past the end, and the floor and room columns up to x = 170, hide the tooltip. They
        ' also zero the remembered x, so moving back in shows the tooltip again.
        If 0 > xB1 OrElse xB1 >= Me.表示用_Items.Count OrElse e.X <= (m見出し_フロアWidth + m見出し_部屋Width) Then
            m部屋ToolTipX = 0
            Me.ToolTip1.Hide(Me.pic見出し1) '☆前のツールチップが残らないように  
            Return
        End If
        '
        Me.pic見出し1.Focus()
        ' The tooltip is shown again only when the pointer position changes, which avoids repeated
        ' Show calls while the mouse rests.
        If e.X <> m部屋ToolTipX OrElse e.Y <> m部屋ToolTipY Then
            m部屋ToolTipX = e.X
            m部屋ToolTipY = e.Y
            '
            Dim s予約者 As String = ""
            With Me.表示用_Items(xB1)
                s予約者 = .部屋
            End With
            '
            Me.ToolTip1.Show(s予約者, Me.pic見出し1, e.X + 5, e.Y + 10)
        End If

    End Sub

    ''' <summary>
    ''' Paints the header in four passes over the visible rows: merged floor buttons, room buttons,
    ''' occupancy buttons, and finally filler for row slots with no data.
    ''' </summary>
    Private Sub pic部屋1_Paint(sender As Object, e As PaintEventArgs) Handles pic見出し1.Paint
        If fc._Isデザインモード() Then
            Exit Sub
        End If
        '
        If Me.表示用_Items Is Nothing Then Exit Sub
        Dim g As Graphics = e.Graphics
        Dim font As New Font("ＭＳ ゴシック", 9)
        '
        m見出し_フロアWidth = 60
        m見出し_部屋Width = 110

        ' Width left for the occupancy column after the floor and room columns.
        Dim w余り As Integer = pic見出し1.Width - (m見出し_フロアWidth + m見出し_部屋Width)

        ' vbTab marks that no group has started yet, so the first row never closes a group.
        Dim sフロア情報 As String = vbTab
        Dim xT As Integer = 0
        Dim xB As Integer = 0
        Dim e性別 As en.部屋情報_性別 = en.部屋情報_性別.未使用
        ' The loop runs one step past the last visible row, 0 to 23, so the final open group is
        ' still drawn; it also ends early when the list runs out. Rows are grouped by 建物情報 and
        ' フロア情報.
        For xB1 As Integer = 0 To m表示部屋数
            Dim xB2 As Integer = Me.VScrollBar1.Value + xB1
            If xB1 = m表示部屋数 OrElse Me.表示用_Items.Count <= xB2 OrElse _
                Not (vbTab = sフロア情報 OrElse sフロア情報 = (Me.表示用_Items(xB2).建物情報 & vbTab & Me.表示用_Items(xB2).フロア情報)) Then
                Dim g3D_H As New g3D_Data()
                g3D_H.Isグラデーション = False
                g3D_H.表面色 = Me.Colorフロア表面色
                g3D_H.明影色 = Me.Colorフロア明影色
                g3D_H.暗影色 = Me.Colorフロア暗影色
                g3D_H.文字フォント = font
                g3D_H.文字色 = Me.Colorフロア文字色
                g3D_H.文字表示位置 = en.表示位置.右寄せ
                Dim sAry As String()
                sAry = Split(sフロア情報, vbTab)
                g3D_H.文字列 = c登録_NewType_部屋情報画面.Get建物名称(sAry(0)) & "　" & sAry(1)
                ' Groups after the first start one pixel higher, so neighbouring buttons share an
                ' edge. Example: rows 0-2 on one floor and row 3 on the next close the first group
                ' at xB1 = 3, drawn from y 0 to 50 (3 × 17 - 1). The next group then starts at xT
                ' = 51 and is drawn from y 50.
                fc.gグラフィック関係.draw3Dボタン(g, 0, Math.Max(0, xT - 1), m見出し_フロアWidth + 0, xT + xB - 1, g3D_H)

                xT = xB1 * m行の高さ - 0
                xB = 0
            End If
            If xB1 = m表示部屋数 OrElse Me.表示用_Items.Count <= xB2 Then
                Exit For
            End If
            sフロア情報 = Me.表示用_Items(xB2).建物情報 & vbTab & Me.表示用_Items(xB2).フロア情報
            xB = xB + m行の高さ
        Next

        Dim s部屋名称 As String = ""
        sフロア情報 = vbTab
        xT = 0
        xB = 0
        e性別 = en.部屋情報_性別.未使用
        ' Second pass: one button per run of rows with the same building, floor and room, coloured
        ' by the gender mix of its beds.
        For xB1 As Integer = 0 To m表示部屋数
            Dim xB2 As Integer = Me.VScrollBar1.Value + xB1
            If xB1 = m表示部屋数 OrElse Me.表示用_Items.Count <= xB2 OrElse _
                Not (vbTab = sフロア情報 OrElse sフロア情報 = (Me.表示用_Items(xB2).建物情報 & vbTab & Me.表示用_Items(xB2).フロア情報 & vbTab & Me.表示用_Items(xB2).部屋)) Then
                ' An empty group draws nothing; this is the case when the first row arrives.
                If 0 < xB Then
                    Dim g3D_K As New g3D_Data()
                    g3D_K.Isグラデーション = False
                    ' A group that never found a bed with a gender gets the 共用 colours.
                    If en.部屋情報_性別.未使用 = e性別 Then
                        e性別 = en.部屋情報_性別.共用
                    End If
                    g3D_K.表面色 = Me.Color部屋表面色(e性別)
                    g3D_K.明影色 = Me.Color部屋明影色(e性別)
                    g3D_K.暗影色 = Me.Color部屋暗影色(e性別)
                    g3D_K.文字フォント = font
                    g3D_K.文字色 = Me.Color部屋文字色(e性別) : g3D_K.文字表示位置 = en.表示位置.左寄せ
                    ' The room name is passed through Mid_半角文字数指定 with a limit of 16 and prefixed
                    ' with a space.
                    g3D_K.文字列 = " " & fc.s文字関係.Mid_半角文字数指定(s部屋名称, 16, False)
                    fc.gグラフィック関係.draw3Dボタン(g, m見出し_フロアWidth + 1, xT, m見出し_フロアWidth + m見出し_部屋Width + 0, xT + xB - 1, g3D_K)
                End If
                xT = xB1 * m行の高さ
                xB = 0
                e性別 = en.部屋情報_性別.未使用
            End If
            If xB1 = m表示部屋数 OrElse Me.表示用_Items.Count <= xB2 Then
                Exit For
            End If
            ' Group gender rule: the first bed whose gender is not 未使用 sets it. A later bed of
            ' another non-未使用 gender, in this row or a following row of the group, turns it into
            ' 共用. Once 共用, it stays, since neither branch below matches it. Example: beds 未使用, 男性,
            ' 女性 give 男性 after the first scan and 共用 after the second.
            If en.部屋情報_性別.未使用 = e性別 Then
                If Nothing IsNot Me.表示用_Items(xB2).ベッド情報リスト Then
                    For pc As Integer = 0 To Me.表示用_Items(xB2).ベッド情報リスト.Count - 1
                        If Not en.部屋情報_性別.未使用 = Me.表示用_Items(xB2).ベッド情報リスト(pc).利用者_性別 Then
                            e性別 = Me.表示用_Items(xB2).ベッド情報リスト(pc).利用者_性別
                            Exit For
                        End If
                    Next
                End If
            End If
            If en.部屋情報_性別.男性 = e性別 Then
                If Nothing IsNot Me.表示用_Items(xB2).ベッド情報リスト Then
                    For pc As Integer = 0 To Me.表示用_Items(xB2).ベッド情報リスト.Count - 1
                        If Not en.部屋情報_性別.未使用 = Me.表示用_Items(xB2).ベッド情報リスト(pc).利用者_性別 AndAlso
                            Not en.部屋情報_性別.男性 = Me.表示用_Items(xB2).ベッド情報リスト(pc).利用者_性別 Then
                            e性別 = en.部屋情報_性別.共用
                            Exit For
                        End If
                    Next
                End If
            ElseIf en.部屋情報_性別.女性 = e性別 Then
                If Nothing IsNot Me.表示用_Items(xB2).ベッド情報リスト Then
                    For pc As Integer = 0 To Me.表示用_Items(xB2).ベッド情報リスト.Count - 1
                        If Not en.部屋情報_性別.未使用 = Me.表示用_Items(xB2).ベッド情報リスト(pc).利用者_性別 AndAlso
                            Not en.部屋情報_性別.女性 = Me.表示用_Items(xB2).ベッド情報リスト(pc).利用者_性別 Then
                            e性別 = en.部屋情報_性別.共用
                            Exit For
                        End If
                    Next
                End If
            End If
            '
            sフロア情報 = Me.表示用_Items(xB2).建物情報 & vbTab & Me.表示用_Items(xB2).フロア情報 & vbTab & Me.表示用_Items(xB2).部屋
            s部屋名称 = Me.表示用_Items(xB2).部屋
            xB = xB + m行の高さ
        Next
        '
        Dim soccupied As String = ""
        sフロア情報 = vbTab
        xT = 0
        xB = 0
        e性別 = en.部屋情報_性別.未使用
        ' Third pass: same grouping and gender rule as the room pass. It fills the remaining width
        ' with the bed colours and the occupancy text taken from the group's last row.
        For xB1 As Integer = 0 To m表示部屋数
            Dim xB2 As Integer = Me.VScrollBar1.Value + xB1
            If xB1 = m表示部屋数 OrElse Me.表示用_Items.Count <= xB2 OrElse _
                Not (vbTab = sフロア情報 OrElse sフロア情報 = (Me.表示用_Items(xB2).建物情報 & vbTab & Me.表示用_Items(xB2).フロア情報 & vbTab & Me.表示用_Items(xB2).部屋)) Then
                If 0 < xB Then
                    Dim g3D_Y As New g3D_Data()
                    g3D_Y.Isグラデーション = False
                    If en.部屋情報_性別.未使用 = e性別 Then
                        e性別 = en.部屋情報_性別.共用
                    End If
                    g3D_Y.表面色 = Me.Colorベッド表面色(e性別)
                    g3D_Y.明影色 = Me.Colorベッド明影色(e性別)
                    g3D_Y.暗影色 = Me.Colorベッド暗影色(e性別)
                    g3D_Y.文字フォント = font
                    g3D_Y.文字色 = Me.Colorベッド文字色(en.部屋情報_利用者_状態.未使用)
                    g3D_Y.文字表示位置 = en.表示位置.右寄せ
                    g3D_Y.文字列 = soccupied
                    fc.gグラフィック関係.draw3Dボタン(g, m見出し_フロアWidth + m見出し_部屋Width + 1, xT, m見出し_フロアWidth + m見出し_部屋Width + w余り - 1, xT + xB - 1, g3D_Y)
                End If
                xT = xB1 * m行の高さ
                xB = 0
                e性別 = en.部屋情報_性別.未使用
            End If
            If xB1 = m表示部屋数 OrElse Me.表示用_Items.Count <= xB2 Then
                Exit For
            End If
            '
            If en.部屋情報_性別.未使用 = e性別 Then
                If Nothing IsNot Me.表示用_Items(xB2).ベッド情報リスト Then
                    For pc As Integer = 0 To Me.表示用_Items(xB2).ベッド情報リスト.Count - 1
                        If Not en.部屋情報_性別.未使用 = Me.表示用_Items(xB2).ベッド情報リスト(pc).利用者_性別 Then
                            e性別 = Me.表示用_Items(xB2).ベッド情報リスト(pc).利用者_性別
                            Exit For
                        End If
                    Next
                End If
            End If
            If en.部屋情報_性別.男性 = e性別 Then
                If Nothing IsNot Me.表示用_Items(xB2).ベッド情報リスト Then
                    For pc As Integer = 0 To Me.表示用_Items(xB2).ベッド情報リスト.Count - 1
                        If Not en.部屋情報_性別.未使用 = Me.表示用_Items(xB2).ベッド情報リスト(pc).利用者_性別 AndAlso
                            Not en.部屋情報_性別.男性 = Me.表示用_Items(xB2).ベッド情報リスト(pc).利用者_性別 Then
                            e性別 = en.部屋情報_性別.共用
                            Exit For
                        End If
                    Next
                End If
            ElseIf en.部屋情報_性別.女性 = e性別 Then
                If Nothing IsNot Me.表示用_Items(xB2).ベッド情報リスト Then
                    For pc As Integer = 0 To Me.表示用_Items(xB2).ベッド情報リスト.Count - 1
                        If Not en.部屋情報_性別.未使用 = Me.表示用_Items(xB2).ベッド情報リスト(pc).利用者_性別 AndAlso
                            Not en.部屋情報_性別.女性 = Me.表示用_Items(xB2).ベッド情報リスト(pc).利用者_性別 Then
                            e性別 = en.部屋情報_性別.共用
                            Exit For
                        End If
                    Next
                End If
            End If
            '
            sフロア情報 = Me.表示用_Items(xB2).建物情報 & vbTab & Me.表示用_Items(xB2).フロア情報 & vbTab & Me.表示用_Items(xB2).部屋
            ' Occupancy text is the bed count followed by 人, or 個室 for a room with exactly one
            ' bed. A room with no bed list shows no text.
            soccupied = ""
            If Nothing IsNot Me.表示用_Items(xB2).ベッド情報リスト Then
                soccupied = CStr(Me.表示用_Items(xB2).ベッド情報リスト.Count) & "人"
                If 1 = Me.表示用_Items(xB2).ベッド情報リスト.Count Then
                    soccupied = "個室"
                End If
            End If
            xB = xB + m行の高さ
        Next
        '
        For xB1 As Integer = 0 To m表示部屋数 - 1
            ' Fourth pass: each visible row slot beyond the end of the list gets a flat full-width
            ' filler in the 共用 bed colour with a grey dark edge.
            Dim xB2 As Integer = Me.VScrollBar1.Value + xB1
            If Me.表示用_Items.Count <= xB2 Then
                Dim g3D_E As New g3D_Data()
                g3D_E.Isグラデーション = False
                g3D_E.表面色 = Me.Colorベッド表面色(en.部屋情報_性別.共用)
                g3D_E.明影色 = Me.Colorベッド表面色(en.部屋情報_性別.共用)
                g3D_E.暗影色 = Color.FromArgb(153, 153, 153)
                g3D_E.文字フォント = font
                g3D_E.文字色 = Me.Colorベッド表面色(en.部屋情報_性別.共用)
                g3D_E.文字表示位置 = en.表示位置.右寄せ


                g3D_E.文字列 = ""
                fc.gグラフィック関係.draw3Dボタン(g, 0, m行の高さ * xB1 + 0, pic見出し1.Width - 1, m行の高さ * xB1 + m行の高さ - 1, g3D_E)

            End If
        Next
        '
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Row carried by the double-click event. Here it is only cleared by the Items setter or
    ''' assigned through Clickスケジュール, so a double click raises nothing until a caller assigns it.
    ''' </summary>
    Private mSelectedスケジュール As Myビュー_予約管理_日付別_Data
    Public Property Clickスケジュール As Myビュー_予約管理_日付別_Data
        Get
            Return mSelectedスケジュール
        End Get
        Set(value As Myビュー_予約管理_日付別_Data)
            mSelectedスケジュール = value
        End Set
    End Property
    Private mSelected利用者 As String
    Public Property Click利用者 As String
        Get
            Return mSelected利用者
        End Get
        Set(value As String)
            mSelected利用者 = value
        End Set
    End Property

    ''' <summary>
    ''' Every colour property returns white in design mode. The floor colours are fixed values.
    ''' </summary>
    Public ReadOnly Property Colorフロア文字色 As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Color.Black
        End Get
    End Property
    Public ReadOnly Property Colorフロア表面色 As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Color.FromArgb(230, 230, 230)
        End Get
    End Property
    Public ReadOnly Property Colorフロア明影色 As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Color.FromArgb(255, 255, 255)
        End Get
    End Property
    Public ReadOnly Property Colorフロア暗影色 As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Color.FromArgb(153, 153, 153)
        End Get
    End Property
    ''' <summary>
    ''' Default indexed property, so Me(性別) also reaches it; for any gender it returns the floor
    ''' text colour.
    ''' </summary>
    Default Public ReadOnly Property Color部屋文字色(ByVal 性別 As en.部屋情報_性別) As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Me.Colorフロア文字色
        End Get
    End Property
    ''' <summary>
    ''' Room colours come from color.ini, section V4床部屋状況表示, under a key ending in the gender enum's
    ''' ToString name. An empty result falls back to the built-in RGB string, which PropIni.ToRGB
    ''' turns into a Color with 255 as its second argument.
    ''' </summary>
    Public ReadOnly Property Color部屋表面色(ByVal 性別 As en.部屋情報_性別) As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s As String = PropIni.GetString("V4床部屋状況表示", "部屋表面色_" & 性別.ToString(), "color.ini")
            If "" = s Then s = "164,203,247"
            Return PropIni.ToRGB(s, 255)
        End Get
    End Property
    Public ReadOnly Property Color部屋明影色(ByVal 性別 As en.部屋情報_性別) As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s As String = PropIni.GetString("V4床部屋状況表示", "部屋明影色_" & 性別.ToString(), "color.ini")
            If "" = s Then s = "205,253,255"
            Return PropIni.ToRGB(s, 255)
        End Get
    End Property
    Public ReadOnly Property Color部屋暗影色(ByVal 性別 As en.部屋情報_性別) As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s As String = PropIni.GetString("V4床部屋状況表示", "部屋暗影色_" & 性別.ToString(), "color.ini")
            If "" = s Then s = "123,152,185"
            Return PropIni.ToRGB(s, 255)
        End Get
    End Property
    ''' <summary>
    ''' Text colour per user state, keyed by the state enum's name, with a grey fallback string.
    ''' </summary>
    Public ReadOnly Property Colorベッド文字色(ByVal 状態 As en.部屋情報_利用者_状態) As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s As String = PropIni.GetString("V4床部屋状況表示", "ベッド文字色_" & 状態.ToString(), "color.ini")
            If "" = s Then s = "128,128,128"
            Return PropIni.ToRGB(s, 255)
        End Get
    End Property
    Public ReadOnly Property Colorベッド文字色_入所日 As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s As String = PropIni.GetString("V4床部屋状況表示", "ベッド文字色_入所日", "color.ini")
            If "" = s Then s = "128,128,128"
            Return PropIni.ToRGB(s, 255)
        End Get
    End Property
    Public ReadOnly Property Colorベッド文字色_退所日 As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s As String = PropIni.GetString("V4床部屋状況表示", "ベッド文字色_退所日", "color.ini")
            If "" = s Then s = "128,128,128"
            Return PropIni.ToRGB(s, 255)
        End Get
    End Property
    Public ReadOnly Property Colorベッド文字色_利用中_男性 As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s As String = PropIni.GetString("V4床部屋状況表示", "ベッド文字色_利用中_男性", "color.ini")
            If "" = s Then s = "128,128,128"
            Return PropIni.ToRGB(s, 255)
        End Get
    End Property
    Public ReadOnly Property Colorベッド文字色_利用中_女性 As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s As String = PropIni.GetString("V4床部屋状況表示", "ベッド文字色_利用中_女性", "color.ini")
            If "" = s Then s = "128,128,128"
            Return PropIni.ToRGB(s, 255)
        End Get
    End Property
    Public ReadOnly Property Colorベッド文字色_外泊中 As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s As String = PropIni.GetString("V4床部屋状況表示", "ベッド文字色_外泊中", "color.ini")
            If "" = s Then s = "128,128,128"
            Return PropIni.ToRGB(s, 255)
        End Get
    End Property
    ''' <summary>
    ''' The bed surface colour is simply the room surface colour for the same gender.
    ''' </summary>
    Public ReadOnly Property Colorベッド表面色(ByVal 性別 As en.部屋情報_性別) As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Return Me.Color部屋表面色(性別)
        End Get
    End Property
    ''' <summary>
    ''' Fixed-key colours for 未利用 and 予約中 cells, both with the same fallback string.
    ''' </summary>
    Public ReadOnly Property Colorベッド表面色_未利用 As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s As String = PropIni.GetString("V4床部屋状況表示", "ベッド表面色_未利用", "color.ini")
            If "" = s Then s = "0,128,128"
            Return PropIni.ToRGB(s, 255)
        End Get
    End Property
    Public ReadOnly Property Colorベッド表面色_予約中 As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            Dim s As String = PropIni.GetString("V4床部屋状況表示", "ベッド表面色_予約中", "color.ini")
            If "" = s Then s = "0,128,128"
            Return PropIni.ToRGB(s, 255)
        End Get
    End Property
    Public ReadOnly Property Colorベッド明影色(ByVal 性別 As en.部屋情報_性別) As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            ' Any gender other than 男性 or 女性 is mapped to 共用; the empty Case arms leave those two
            ' unchanged. The colour returned is Color部屋明影色 for the mapped gender.
            Select Case 性別
                Case en.部屋情報_性別.男性
                Case en.部屋情報_性別.女性
                Case Else
                    性別 = en.部屋情報_性別.共用
            End Select
            Dim s As String = PropIni.GetString("V4床部屋状況表示", "スケジュール明影色_" & 性別.ToString(), "color.ini")
            If "" = s Then s = "205,253,255"
            Return Me.Color部屋明影色(性別)
        End Get
    End Property
    Public ReadOnly Property Colorベッド暗影色(ByVal 性別 As en.部屋情報_性別) As Color
        Get
            If fc._Isデザインモード() Then
                Return Color.White
            End If
            ' Same gender mapping as Colorベッド明影色, followed by the room dark-edge colour.
            Select Case 性別
                Case en.部屋情報_性別.男性
                Case en.部屋情報_性別.女性
                Case Else
                    性別 = en.部屋情報_性別.共用
            End Select
            Return Me.Color部屋暗影色(性別)
        End Get
    End Property

    Private Sub picスケジュール1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles picスケジュール1.MouseDoubleClick
        If Me.mSelectedスケジュール Is Nothing Then Exit Sub
        RaiseEvent _MyスケジュールDoubleClick(Me, Me.mSelectedスケジュール)
    End Sub
    Private Sub picスケジュール1_MouseLeave(sender As Object, e As EventArgs) Handles picスケジュール1.MouseLeave
        Me.ToolTip1.Hide(Me.picスケジュール1) '☆前のツールチップが残らないように 
    End Sub
    ''' <summary>
    ''' Clears the remembered user and repaints the header, then runs the hit test and repaints the
    ''' schedule panel.
    ''' </summary>
    Private Sub picスケジュール1_MouseDown(sender As Object, e As MouseEventArgs) Handles picスケジュール1.MouseDown
        Me.mSelected利用者 = ""
        Me.pic見出し1.Refresh()
        Dim ovリスト As List(Of Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data) = find(e.X, e.Y)
        If 0 < ovリスト.Count Then
            'ドラッグ操作はやめにする
            'つまり、一つのスケジュール上では、左クリックドラッグ操作をしない。
            '日常業務の日ビューで統一する。
        End If
        '
        Me.picスケジュール1.Refresh()
        '
    End Sub
    '
    Private mスケジュールToolTipX As Integer = 0
    Private mスケジュールToolTipY As Integer = 0
    ''' <summary>
    ''' Builds the schedule tooltip for the cell under the pointer. Rows outside the list hide it. A
    ''' cell with no record, or whose first record has no user name, shows only the bed name.
    ''' Otherwise the tooltip lists up to two stays.
    ''' </summary>
    Private Sub picスケジュール1_MouseMove(sender As Object, e As MouseEventArgs) Handles picスケジュール1.MouseMove
        Dim ix2 As Integer = Fix(e.Y / m行の高さ)
        Dim xB1 As Integer = Me.VScrollBar1.Value + ix2
        If 0 > xB1 OrElse xB1 >= Me.表示用_Items.Count Then
            Me.ToolTip1.Hide(Me.picスケジュール1) '☆前のツールチップが残らないように  
            Exit Sub
        End If
        Me.picスケジュール1.Focus()
        Dim ovリスト As List(Of Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data) = find(e.X, e.Y)
        If 0 = ovリスト.Count OrElse "" = ovリスト(0).利用者_氏名 Then
            If mスケジュールToolTipX = e.X AndAlso mスケジュールToolTipY = e.Y Then Exit Sub
            mスケジュールToolTipX = e.X
            mスケジュールToolTipY = e.Y
            '
            Dim s予約者 As String = ""
            ' e列 is a 1-based column: x / 170 is rounded up by adding 0.99999 and truncating.
            ' Example: x = 200 gives Fix(1.18 + 0.99999) = 2, the second bed. x = 0 gives 0, so no
            ' tooltip.
            Dim e列 As Integer = Fix(e.X / m列の幅 + 0.99999)
            If 0 < e列 AndAlso Me.表示用_Items(xB1).ベッド情報リスト IsNot Nothing AndAlso e列 <= Me.表示用_Items(xB1).ベッド情報リスト.Count Then
                s予約者 = "【ベッド：" & Me.表示用_Items(xB1).ベッド情報リスト(e列 - 1).ベッド名称 & "】"
                Me.ToolTip1.Show(s予約者, Me.picスケジュール1, e.X + 5, e.Y + 10)
            End If
            Exit Sub
        End If
        If e.X <> mスケジュールToolTipX OrElse e.Y <> mスケジュールToolTipY Then
            mスケジュールToolTipX = e.X
            mスケジュールToolTipY = e.Y
            '
            Dim s予約者 As String = ""
            ' find returns the bed record first and its same-day incoming record second, if there
            ' is one. With two records, the first line shows list(0), unless its end date is later
            ' than list(1)'s start date; in that case the two swap.
            Dim ovスケジュール_Top As Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data = ovリスト(0)
            Dim ov終了優先_Top As Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data = ovリスト(0)
            If 1 < ovリスト.Count Then
                ovスケジュール_Top = ovリスト(1)
                If ov終了優先_Top.利用終了日 > ovスケジュール_Top.利用開始日 Then
                    ov終了優先_Top = ovリスト(1)
                    ovスケジュール_Top = ovリスト(0)
                End If
            End If
            s予約者 = s予約者 & "【ベッド：" & ov終了優先_Top.ベッド名称 & "】" & vbCr
            Dim sお日にち As String = ""
            With ov終了優先_Top
                ' An end date equal to the far-future sentinel is written as (無期限).
                Dim s終了日 As String = fc.d日付関係.和暦MD(.利用終了日, False)
                If #12/31/2099# = .利用終了日 Then
                    s終了日 = "(無期限)"
                End If
                ' Exact Date equality is used. 対象日 is at midnight, so a start or end carrying a
                ' time of day never matches. The move-in tag is suppressed when Set入退居関連情報 found
                ' another reservation of this user ending the day before. The move-out tag is
                ' suppressed when one starts the day after. When start and end both equal the
                ' target date, the move-out tag wins because it is assigned last.
                If 対象日 = .利用開始日 Then
                    If ._pIs前日_退居あり Then
                    Else
                        sお日にち = "【" & mConst_入所または入居 & "】"
                    End If
                End If
                If 対象日 = .利用終了日 Then
                    If ._pIs翌日_入居あり Then
                    Else
                        sお日にち = "【" & mConst_退所または退居 & "】"
                    End If
                End If
                s予約者 = s予約者 & .利用者_氏名 & sお日にち & " " & fc.d日付関係.和暦MD(.利用開始日, False) & "～" & s終了日

            End With
            If 1 < ovリスト.Count Then
                sお日にち = ""
                With ovスケジュール_Top
                    Dim s終了日 As String = fc.d日付関係.和暦MD(.利用終了日, False)
                    If #12/31/2099# = .利用終了日 Then
                        s終了日 = "(無期限)"
                    End If
                    If 対象日 = .利用開始日 Then
                        If ._pIs前日_退居あり Then
                        Else
                            sお日にち = "【" & mConst_入所または入居 & "】"
                        End If
                    End If
                    If 対象日 = .利用終了日 Then
                        If ._pIs翌日_入居あり Then
                        Else
                            sお日にち = "【" & mConst_退所または退居 & "】"
                        End If
                    End If
                    s予約者 = s予約者 & vbCr & .利用者_氏名 & sお日にち & " " & fc.d日付関係.和暦MD(.利用開始日, False) & "～" & s終了日
                End With
            End If
            '
            Me.ToolTip1.Show(s予約者, Me.picスケジュール1, e.X + 5, e.Y + 10)
        End If
        '
    End Sub
    ''' <summary>
    ''' Hit test: returns the bed record whose column holds x in the row under y, plus that record's
    ''' same-day incoming record. It returns an empty list when the row is past the end or has no
    ''' beds. Column i covers x from i × 170 up to, but not including, (i + 1) × 170, so x = 350
    ''' falls in column 2. Nothing entries still take up a column.
    ''' </summary>
    Private Function find(x As Integer, y As Integer) As List(Of Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data)
        Dim ioList As New List(Of Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data)
        Dim ix2 As Integer = Fix(y / m行の高さ)
        Dim xB1 As Integer = Me.VScrollBar1.Value + ix2
        If xB1 >= Me.表示用_Items.Count Then Return ioList
        '
        If Nothing IsNot Me.表示用_Items(xB1).ベッド情報リスト Then
            Dim xTop As Integer = 0
            Dim xBottom As Integer = m列の幅
            For xB2 As Integer = 0 To Me.表示用_Items(xB1).ベッド情報リスト.Count - 1
                If Nothing IsNot Me.表示用_Items(xB1).ベッド情報リスト(xB2) Then
                    If xTop <= x AndAlso x < xTop + xBottom Then
                        ioList.Add(Me.表示用_Items(xB1).ベッド情報リスト(xB2))
                        If Nothing IsNot Me.表示用_Items(xB1).ベッド情報リスト(xB2).同一日に入所してくる利用者情報 Then
                            ioList.Add(Me.表示用_Items(xB1).ベッド情報リスト(xB2).同一日に入所してくる利用者情報)
                        End If
                    End If
                End If
                xTop = xTop + xBottom
            Next
        End If
        '
        Return ioList
    End Function

    ''' <summary>
    ''' Draws the grid first, then one 3D cell per bed for each visible row, in bed-list order from
    ''' the left.
    ''' </summary>
    Private Sub picスケジュール1_Paint(sender As Object, e As PaintEventArgs) Handles picスケジュール1.Paint
        If fc._Isデザインモード() Then
            Exit Sub
        End If
        '
        Dim g As Graphics = e.Graphics
        '
        Dim g3D0 As New g3D_Data()
        g3D0.Isグラデーション = False
        g3D0.表面色 = Color.FromArgb(230, 230, 230)
        g3D0.明影色 = Color.White
        g3D0.暗影色 = Color.FromArgb(153, 153, 153)
        fc.gグラフィック関係.draw3D矩形(g, 0, 0, Me.picスケジュール1.Width - 1, Me.picスケジュール1.Height - 1, g3D0)
        '
        Dim y直線 As Integer = 0
        ' Light lines mark each row and column boundary, and dark lines one pixel above and left
        ' of them give the recessed grid. The loops cover 23 rows and the column count.
        For xB0 As Integer = 1 To m表示部屋数 - 1 + 1 'ベッドの行ガイド線
            y直線 = xB0 * m行の高さ
            fc.gグラフィック関係.draw直線(g, 0, y直線, Me.picスケジュール1.Width - 1 - 1, y直線, g3D0.明影色, 1)
        Next
        '
        Dim x直線 As Integer = 0
        For xB0 As Integer = 1 To 部屋あたりの最高_表示ベッド数
            x直線 = xB0 * m列の幅
            fc.gグラフィック関係.draw直線(g, x直線, 0, x直線, Me.picスケジュール1.Height - 1 - 1, g3D0.明影色, 1)
        Next
        '
        '
        Dim y直線_影色 As Integer = 0
        For xB0 As Integer = 1 To m表示部屋数 - 1 + 1 'ベッドの行ガイド線
            y直線_影色 = xB0 * m行の高さ - 1
            fc.gグラフィック関係.draw直線(g, 0, y直線_影色, Me.picスケジュール1.Width - 1, y直線_影色, g3D0.暗影色, 1)
        Next
        '
        x直線 = 0
        For xB0 As Integer = 1 To 部屋あたりの最高_表示ベッド数
            '
            x直線 = xB0 * m列の幅 - 1
            fc.gグラフィック関係.draw直線(g, x直線, 0, x直線, Me.picスケジュール1.Height - 1, g3D0.暗影色, 1)
        Next
        '
        Dim x点 As Integer = 0
        Dim y点 As Integer = 0
        ' Dots at every row's bottom edge for 31 column positions, at x = 170k - 1.
        For xB0 As Integer = 1 To m表示部屋数
            y点 = xB0 * m行の高さ - 1
            For xB1 As Integer = 1 To 31
                x点 = xB1 * m列の幅 - 1
                fc.gグラフィック関係.draw点(g, x点, y点, g3D0.表面色)
            Next
        Next
        '
        If Me.表示用_Items Is Nothing Then Exit Sub
        '
        Dim font As New Font("ＭＳ ゴシック", 9)
        '
        For x表示行B1 As Integer = 0 To m表示部屋数 - 1
            Dim xB2 As Integer = Me.VScrollBar1.Value + x表示行B1
            If xB2 < Me.表示用_Items.Count AndAlso Nothing IsNot Me.表示用_Items(xB2).ベッド情報リスト Then
                For c列B1 As Integer = 0 To Me.表示用_Items(xB2).ベッド情報リスト.Count - 1
                    Dim s表示左X As Integer = 0
                    Dim s表示上Y As Integer = 0
                    Dim s表示幅X As Integer = 0
                    Dim s表示高さY As Integer = 0
                    ' Column c starts at c × 170 and row r at r × 17, each cell one pixel smaller
                    ' than the pitch so the grid lines stay visible. Example: the third bed of the
                    ' second visible row spans x 340-509 and y 17-33.
                    s表示左X = c列B1 * m列の幅
                    s表示幅X = m列の幅 - 1
                    s表示上Y = x表示行B1 * m行の高さ
                    s表示高さY = m行の高さ - 1

                    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
                    With Me.表示用_Items(xB2).ベッド情報リスト(c列B1)
                        Dim s状況 As String = ""
                        g3D0.文字フォント = font
                        g3D0.表面色 = Me.Colorベッド表面色(.利用者_性別)
                        g3D0.文字色 = Color.Black
                        g3D0.文字表示位置 = en.表示位置.左寄せ
                        Dim スケジュールタイトル As String = " " & fc.s文字関係.Mid_半角文字数指定(.ベッド名称, 4, False) & "："
                        スケジュールタイトル = ""

                        ' For any state except 予約中, a stay starting on the target date is shown as
                        ' 入所日 and one ending on it as 退所日, whatever state was stored.
                        Dim e利用者状態 As en.部屋情報_利用者_状態 = .利用者_状態
                        If e利用者状態 <> en.部屋情報_利用者_状態.予約中 Then
                            If 対象日 = .利用開始日 Then
                                e利用者状態 = en.部屋情報_利用者_状態.入所日
                            ElseIf 対象日 = .利用終了日 Then
                                e利用者状態 = en.部屋情報_利用者_状態.退所日
                            End If
                        End If
                        ' Colour and tag depend on the state. The tag is (当日) when a stay both
                        ' starts and ends on the target date. The 入所/退所 tags are suppressed by the
                        ' same previous-day and next-day flags the tooltip uses.
                        Select Case e利用者状態
                            Case en.部屋情報_利用者_状態.未使用
                                g3D0.表面色 = Me.Colorベッド表面色(en.部屋情報_性別.共用)
                            Case en.部屋情報_利用者_状態.予約中 '予約中
                                g3D0.表面色 = Me.Colorベッド表面色_予約中
                                If 対象日 = .利用開始日 AndAlso 対象日 = .利用終了日 Then
                                    s状況 = "(当日)"
                                ElseIf 対象日 = .利用開始日 Then
                                    s状況 = "(" & mConst_入所または入居 & ")"
                                ElseIf 対象日 = .利用終了日 Then
                                    s状況 = "(" & mConst_退所または退居 & ")"
                                End If
                            Case en.部屋情報_利用者_状態.入所日
                                If ._pIs前日_退居あり Then
                                Else
                                    s状況 = "(" & mConst_入所または入居 & ")"
                                    If 対象日 = .利用終了日 Then
                                        s状況 = "(当日)"
                                    End If
                                End If
                            Case en.部屋情報_利用者_状態.退所日
                                If ._pIs翌日_入居あり Then

                                Else
                                    s状況 = "(" & mConst_退所または退居 & ")"
                                End If
                            Case en.部屋情報_利用者_状態.未利用 '未利用
                                g3D0.表面色 = Me.Colorベッド表面色_未利用
                        End Select
                        ' Shortens the title one character at a time until its measured width is
                        ' below the cell width or only two characters remain.
                        While 2 < スケジュールタイトル.Length
                            Dim sizeF As SizeF = fc.gグラフィック関係.calc文字列_高さと幅(g, スケジュールタイトル, font)
                            If sizeF.Width < s表示幅X Then
                                Exit While
                            End If
                            スケジュールタイトル = Mid(スケジュールタイトル, 1, Len(スケジュールタイトル) - 1)
                        End While
                        g3D0.文字列 = スケジュールタイトル
                        g3D0.明影色 = Me.Colorベッド明影色(.利用者_性別)
                        g3D0.暗影色 = Me.Colorベッド暗影色(.利用者_性別)
                        g3D0.文字表示Topマージン = 1
                        fc.gグラフィック関係.draw3Dボタン(g, s表示左X, s表示上Y, s表示左X + s表示幅X, s表示上Y + s表示高さY, g3D0)
                        Dim cf As Color = Color.Black
                        Dim sl As Integer = s表示左X + 3
                        fc.gグラフィック関係.draw文字列(g, sl, s表示上Y + 3, .利用者_氏名, cf, "ＭＳ ゴシック", 9, False)
                        ' When a same-day incoming record exists, its name is drawn 88 pixels in,
                        ' coloured by its state. Otherwise the status tag is drawn 120 pixels in,
                        ' with a smaller font.
                        If Nothing IsNot .同一日に入所してくる利用者情報 Then
                            fc.gグラフィック関係.draw文字列(g, sl + 65 + 20, s表示上Y + 3, .同一日に入所してくる利用者情報.利用者_氏名, Colorベッド文字色(.同一日に入所してくる利用者情報.利用者_状態), "ＭＳ ゴシック", 9, True)
                        Else
                            fc.gグラフィック関係.draw文字列(g, s表示左X + 140 - 20, s表示上Y + 4, s状況, Color.Black, "ＭＳ ゴシック", 8, False)
                        End If
                    End With
                Next
            Else
                '何もしない
            End If
        Next
        '
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Any scroll repaints both panels, since both index rows by the scrollbar value.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(sender As Object, e As EventArgs) Handles VScrollBar1.ValueChanged
        Me.picスケジュール1.Refresh() : Me.pic見出し1.Refresh()
    End Sub

    Private m部屋ToolTipX As Integer = 0
    Private m部屋ToolTipY As Integer = 0

    Private Sub Myビュー_日常業務デイ_MouseWheel(sender As Object, e As MouseEventArgs) Handles MyBase.MouseWheel
    End Sub

    Private mSelected対象日 As Date
    ''' <summary>
    ''' The setter formats the value to YMD and parses it back with DateJp.CDate, dropping the time.
    ''' This keeps the Date equality checks in painting and tooltips comparing whole days.
    ''' </summary>
    Public Property 対象日 As Date
        Get
            Return Me.mSelected対象日
        End Get
        Set(value As Date)
            Me.mSelected対象日 = DateJp.CDate(fc.d日付関係.西暦YMD(value))
        End Set
    End Property


    ''' <summary>
    ''' One row per room: the room's identity fields plus its beds in bed-name order. The instance
    ''' methods build and update a list of these rows that is passed in, and they read none of the
    ''' instance's own fields.
    ''' </summary>
    Public Class Myビュー_予約管理_日付別_Data
        Public 建物情報 As String
        Public フロア情報 As String
        Public フロア As String
        Public 部屋 As String
        Public 棟コード As String
        Public ベッド情報リスト As List(Of ベッド情報リスト_Data)

        ''' <summary>
        ''' One bed, or the second stay on a bed for the same day. ベッド_予約日List holds one flag per
        ''' day counted from a reference day, and the two _pIs flags are written by Set入退居関連情報.
        ''' </summary>
        Public Class ベッド情報リスト_Data
            Public コード As String
            Public 建物情報 As String
            Public ベッド名称 As String
            Public FK_利用者 As String
            Public 利用者_氏名 As String
            Public 利用者_性別 As en.部屋情報_性別
            Public 利用者_状態 As en.部屋情報_利用者_状態
            Public ベッド_予約日List As Boolean()
            Public 利用開始日 As Date
            Public 利用終了日 As Date
            Public 同一日に入所してくる利用者情報 As ベッド情報リスト_Data
            Public 予約確定フラグ As Boolean
            Public ベッドの種類 As String
            Public 利用形態 As String
            Public Property _pIs前日_退居あり As Boolean
            Public Property _pIs翌日_入居あり As Boolean
        End Class

        ''' <summary>
        ''' Fills the user fields of a bed for the given day. If the bed already carries a user
        ''' name, a new record is hung on 同一日に入所してくる利用者情報 and filled instead, leaving the first stay
        ''' intact. Only the user fields are set on it, not コード or ベッド名称. A later call on the same
        ''' bed replaces that record.
        ''' </summary>
        Private Shared Sub set利用者情報(ByVal i対象日 As Date, ByVal oベッド情報 As ベッド情報リスト_Data, ByVal iFK_利用者 As String, _
                                  ByVal i利用開始日 As Date, ByVal i利用終了日 As Date,
                                  ByVal is予約確定 As Boolean, ByVal iベッドの種類 As String, ByVal i利用形態 As String,
                                  Optional ByVal i予約のみ利用者名 As String = "", Optional i予約のみ利用者_性別 As en.部屋情報_性別 = en.部屋情報_性別.共用)
            Dim d As ベッド情報リスト_Data = oベッド情報
            If "" <> oベッド情報.利用者_氏名 Then
                d = New Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data
                oベッド情報.同一日に入所してくる利用者情報 = d
            End If
            '
            With d
                ' The time is dropped so the equality checks against 利用開始日 and 利用終了日 compare
                ' dates, as long as those were passed without a time.
                i対象日 = DateJp.CDate(fc.d日付関係.西暦YMD(i対象日))
                ' All user fields are reset before refilling, so a record reused through Add部屋情報
                ' loses its earlier user.
                .利用者_性別 = en.部屋情報_性別.未使用
                .利用者_状態 = en.部屋情報_利用者_状態.未利用
                .FK_利用者 = iFK_利用者
                .利用開始日 = i利用開始日
                .利用終了日 = i利用終了日
                .利用者_氏名 = ""
                .予約確定フラグ = is予約確定
                .ベッドの種類 = iベッドの種類
                .利用形態 = i利用形態
                ' The day-flag array is empty for a day after the fixed cutoff date. Otherwise New
                ' Boolean(n) {} gives n + 1 flags, so the length is the day difference plus 2.
                ' Example: a day 2 days before the cutoff gives DateDiff 2, n = 3 and 4 flags.
                If #4/30/2023# < i対象日 Then
                    .ベッド_予約日List = New Boolean() {}   'スパーク対策
                Else
                    .ベッド_予約日List = New Boolean(CInt(DateDiff(DateInterval.Day, i対象日, #4/30/2023#) + 1)) {}
                End If
                ' Without a user key, an optional reservation-only name is used. Unconfirmed gives
                ' 予約中; confirmed gives 男性 or 女性 by the given gender, while 共用 leaves 未利用. Without
                ' a name, the bed stays 未利用.
                If "" = iFK_利用者 Then
                    '一覧にはいない
                    If "" <> i予約のみ利用者名 Then
                        .利用者_氏名 = i予約のみ利用者名 : .利用者_性別 = i予約のみ利用者_性別
                        If Not .予約確定フラグ Then
                            .利用者_状態 = en.部屋情報_利用者_状態.予約中
                        Else
                            If .利用者_性別 = en.部屋情報_性別.男性 Then
                                .利用者_状態 = en.部屋情報_利用者_状態.男性
                            ElseIf .利用者_性別 = en.部屋情報_性別.女性 Then
                                .利用者_状態 = en.部屋情報_利用者_状態.女性
                            End If
                        End If
                    End If
                Else
                    ' With a key, the name and key come from the cached user record, and the
                    ' gender from its seibetu text containing 男 or 女. Other text leaves the gender
                    ' 未使用.
                    Dim b利用者 As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)
                    .FK_利用者 = b利用者.PK_Key : .利用者_氏名 = b利用者.simei
                    If InStr(b利用者.seibetu, "男") > 0 Then
                        .利用者_性別 = en.部屋情報_性別.男性
                    ElseIf InStr(b利用者.seibetu, "女") > 0 Then
                        .利用者_性別 = en.部屋情報_性別.女性
                    End If
                    '
                    If Not .予約確定フラグ Then
                        .利用者_状態 = en.部屋情報_利用者_状態.予約中
                    Else
                        ' Confirmed stays map as follows: starting on the day gives 入所日, and
                        ' ending on it gives 退所日, with the start winning when both hold. A stay
                        ' begun earlier gives 男性, or 女性 for any other gender. A stay starting
                        ' later stays 未利用.
                        If .利用開始日 = i対象日 Then
                            .利用者_状態 = en.部屋情報_利用者_状態.入所日
                        ElseIf .利用終了日 = i対象日 Then
                            .利用者_状態 = en.部屋情報_利用者_状態.退所日
                        Else
                            If .利用開始日 < i対象日 Then
                                If .利用者_性別 = en.部屋情報_性別.男性 Then
                                    .利用者_状態 = en.部屋情報_利用者_状態.男性
                                Else
                                    .利用者_状態 = en.部屋情報_利用者_状態.女性
                                End If
                            End If
                        End If
                    End If
                End If
            End With
            '
        End Sub
        ''' <summary>
        ''' Sets the bed code, the building as the code's third character and the bed name, then the
        ''' user fields. Example: code X1Y2 gives building Y; Add部屋情報 takes the floor from the
        ''' second character, 1.
        ''' </summary>
        Private Shared Sub setベッド情報(ByVal iコード As String, ByVal iベッド名称 As String, ByVal i対象日 As Date, ByRef oベッド情報 As ベッド情報リスト_Data, ByVal iFK_利用者 As String, _
                                     ByVal i利用開始日 As Date, ByVal i利用終了日 As Date, _
                                     ByVal is予約確定 As Boolean, ByVal iベッドの種類 As String, ByVal i利用形態 As String,
                                     Optional ByVal i予約のみ利用者名 As String = "", Optional i予約のみ利用者_性別 As en.部屋情報_性別 = en.部屋情報_性別.共用)
            Dim ovベッド情報 As ベッド情報リスト_Data = oベッド情報
            '
            With ovベッド情報
                .コード = iコード : .建物情報 = Mid(.コード, 3, 1) : .ベッド名称 = iベッド名称
                '
                set利用者情報(i対象日, oベッド情報, iFK_利用者, i利用開始日, i利用終了日, is予約確定, iベッドの種類, i利用形態, i予約のみ利用者名, i予約のみ利用者_性別)
                '
            End With
        End Sub
        ''' <summary>
        ''' Adds one bed for one day to the room list, creating the room row when needed. Rooms
        ''' match on フロア情報, 部屋 and 棟コード, and beds match on コード.
        ''' </summary>
        Public Sub Add部屋情報(ByVal ioリスト As List(Of Myビュー_予約管理_日付別_Data), ByVal iコード As String, ByVal iフロア情報 As String, ByVal i部屋 As String, ByVal iベッド名称 As String, ByVal i対象日 As Date, _
                             ByVal i何日目 As Integer, _
                                    ByVal iFK_利用者 As String, ByVal i棟コード As String, _
                            Optional ByVal i利用開始日 As Date = Nothing, Optional ByVal i利用終了日 As Date = Nothing,
                            Optional is予約確定 As Boolean = False, Optional iベッドの種類 As String = "", Optional i利用形態 As String = "", Optional i予約のみ利用者名 As String = "",
                                    Optional i予約のみ利用者_性別 As en.部屋情報_性別 = en.部屋情報_性別.共用)
            For Each od As Myビュー_予約管理_日付別_Data In ioリスト
                Dim ovフロア情報 As Myビュー_予約管理_日付別_Data = od
                If ovフロア情報.フロア情報 = iフロア情報 AndAlso ovフロア情報.部屋 = i部屋 AndAlso ovフロア情報.棟コード = i棟コード Then
                    ' A matching room whose bed list is Nothing is passed over. The search then
                    ' continues and may end by adding a second row for the same room.
                    If Nothing IsNot ovフロア情報.ベッド情報リスト Then
                        For Each ovベッド情報 As ベッド情報リスト_Data In ovフロア情報.ベッド情報リスト
                            Dim obベッド情報 As ベッド情報リスト_Data = ovベッド情報
                            If obベッド情報.コード = iコード Then
                                ' A bed already held by a different, non-empty user key is
                                ' reported through fc._Assert and left unchanged.
                                If "" <> obベッド情報.FK_利用者 AndAlso Not obベッド情報.FK_利用者 = iFK_利用者 Then
                                    fc._Assert(Not obベッド情報.コード = iコード, "登録済みベッド情報！ダブルブッキング？")
                                    Return
                                Else
                                    ' Otherwise the bed is refilled and day flag i何日目 is set, but
                                    ' only when its existing array is non-empty. If the bed
                                    ' already shows a user name, set利用者情報 fills the same-day
                                    ' record instead, so this bed's own fields and array keep
                                    ' their values. i何日目 must lie inside the array.
                                    If 0 < obベッド情報.ベッド_予約日List.Length Then
                                        Call setベッド情報(iコード, iベッド名称, i対象日, ovベッド情報, iFK_利用者, i利用開始日, i利用終了日, is予約確定, iベッドの種類, i利用形態, i予約のみ利用者名, i予約のみ利用者_性別)
                                        obベッド情報.ベッド_予約日List(i何日目) = True
                                    End If
                                    Return
                                End If
                            End If
                        Next
                        Dim ovベッド情報New As New ベッド情報リスト_Data
                        Call setベッド情報(iコード, iベッド名称, i対象日, ovベッド情報New, iFK_利用者, i利用開始日, i利用終了日, is予約確定, iベッドの種類, i利用形態, i予約のみ利用者名, i予約のみ利用者_性別)
                        '
                        For pc As Integer = 0 To ovフロア情報.ベッド情報リスト.Count - 1
                            If ovベッド情報New.ベッド名称 < ovフロア情報.ベッド情報リスト(pc).ベッド名称 Then
                                ovフロア情報.ベッド情報リスト.Insert(pc, ovベッド情報New)
                                Return
                            End If
                        Next
                        ovフロア情報.ベッド情報リスト.Add(ovベッド情報New)
                        Return
                    End If
                End If
            Next
            '
            Dim ovフロア情報New As New Myビュー_予約管理_日付別_Data
            With ovフロア情報New
                ' A new room row takes its building and floor from the third and second characters
                ' of the bed code. Its bed list is created only when the bed's day array is
                ' non-empty; otherwise the row is added with no beds.
                .建物情報 = Mid(iコード, 3, 1) : .フロア情報 = iフロア情報
                .フロア = Mid(iコード, 2, 1) : .部屋 = i部屋
                .棟コード = i棟コード
                Dim ovベッド情報 As New ベッド情報リスト_Data
                Call setベッド情報(iコード, iベッド名称, i対象日, ovベッド情報, iFK_利用者, i利用開始日, i利用終了日, is予約確定, iベッドの種類, i利用形態, i予約のみ利用者名, i予約のみ利用者_性別)
                If 0 < ovベッド情報.ベッド_予約日List.Length Then
                    ovベッド情報.ベッド_予約日List(i何日目) = True
                    .ベッド情報リスト = New List(Of ベッド情報リスト_Data)
                    .ベッド情報リスト.Add(ovベッド情報)
                End If
            End With
            ioリスト.Add(ovフロア情報New)
        End Sub
        ''' <summary>
        ''' Puts a stay on the first bed, in any room, whose code matches; with no match, nothing
        ''' changes. It goes through set利用者情報, so a bed that already has a name receives the stay as
        ''' its same-day record.
        ''' </summary>
        Public Sub Add利用者情報(ByVal ioリスト As List(Of Myビュー_予約管理_日付別_Data), ByVal iベッドコード As String, ByVal i対象日 As Date,
                               ByVal iFK_利用者 As String, ByVal i利用開始日 As Date, ByVal i利用終了日 As Date,
                               ByVal is予約確定 As Boolean, ByVal iベッドの種類 As String, ByVal i利用形態 As String,
                               Optional ByVal i予約のみ利用者名 As String = "", Optional i予約のみ利用者_性別 As en.部屋情報_性別 = en.部屋情報_性別.共用)
            For Each od As Myビュー_予約管理_日付別_Data In ioリスト
                Dim oフロア情報 As Myビュー_予約管理_日付別_Data = od
                If oフロア情報.ベッド情報リスト Is Nothing Then Continue For
                For Each oベッド情報 As ベッド情報リスト_Data In oフロア情報.ベッド情報リスト
                    Dim obベッド情報 As ベッド情報リスト_Data = oベッド情報
                    If iベッドコード = obベッド情報.コード Then
                        Call set利用者情報(i対象日, obベッド情報, iFK_利用者, i利用開始日, i利用終了日, is予約確定, iベッドの種類, i利用形態, i予約のみ利用者名, i予約のみ利用者_性別)
                        Return
                    End If
                Next
            Next
        End Sub
        ''' <summary>
        ''' Sets the two _pIs flags for each bed with a user key, by scanning every reservation of
        ''' the same user. One ending the day before this bed's start sets _pIs前日_退居あり, and one
        ''' starting the day after its end sets _pIs翌日_入居あり. Flags are cleared first, so keyless
        ''' beds end with both False. Painting and tooltips read them, so this must run after the
        ''' stays are filled.
        ''' </summary>
        Public Sub Set入退居関連情報(ByVal ioリスト As List(Of Myビュー_予約管理_日付別_Data), ByVal i全部屋予約情報リスト As List(Of cデータ_予約情報))
            '入所状況の判別情報  ☆
            For Each od As Myビュー_予約管理_日付別_Data In ioリスト
                Dim oフロア情報 As Myビュー_予約管理_日付別_Data = od
                If oフロア情報.ベッド情報リスト Is Nothing Then Continue For
                For Each ovベッド情報 As Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data In oフロア情報.ベッド情報リスト
                    ovベッド情報._pIs翌日_入居あり = False : ovベッド情報._pIs前日_退居あり = False
                    If "" = ovベッド情報.FK_利用者 Then Continue For
                    For Each od2 As cデータ_予約情報 In i全部屋予約情報リスト
                        Dim ov全利用者予約情報 As cデータ_予約情報 = od2
                        If Not ov全利用者予約情報.FK_利用者 = ovベッド情報.FK_利用者 Then Continue For
                        '
                        Dim d As Date
                        d = fc.d日付関係.西暦YMD_Date(ov全利用者予約情報.終了日)
                        If d = fc.d日付関係.翌日または前日(fc.d日付関係.西暦YMD_Date(ovベッド情報.利用開始日), -1) Then
                            ovベッド情報._pIs前日_退居あり = True
                        End If
                        d = fc.d日付関係.西暦YMD_Date(ov全利用者予約情報.開始日)
                        If d = fc.d日付関係.翌日または前日(fc.d日付関係.西暦YMD_Date(ovベッド情報.利用終了日), 1) Then
                            ovベッド情報._pIs翌日_入居あり = True
                        End If

                    Next
                Next
            Next
        End Sub
        ''' <summary>
        ''' Marks the reservation days of the first bed with the given code. The day index counts
        ''' from the first day of the base month, so the bed's array must have been sized from that
        ''' same day. A stay ending before the base month is ignored; its start is clamped to the
        ''' month start and its end to the cutoff date.
        ''' </summary>
        Public Sub Set予約日情報(ByVal ioリスト As List(Of Myビュー_予約管理_日付別_Data), ByVal i基準月_初日 As Date, ByVal iコード As String, ByVal i開始日 As Date, ByVal i終了日 As Date)
            i基準月_初日 = fc.d日付関係.月初(i基準月_初日)
            If i終了日 < i基準月_初日 Then
                Exit Sub
            End If
            For Each od As Myビュー_予約管理_日付別_Data In ioリスト
                Dim oフロア情報 As Myビュー_予約管理_日付別_Data = od
                If oフロア情報.ベッド情報リスト Is Nothing Then Continue For
                For Each oベッド情報 As Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data In oフロア情報.ベッド情報リスト
                    With oベッド情報
                        If .コード <> iコード Then
                            Continue For
                        End If
                        If i開始日 < i基準月_初日 Then
                            i開始日 = i基準月_初日
                        End If
                        ' d is the number of days from the month start to the cutoff, inclusive.
                        ' Example: a month start 3 days before the cutoff gives d = 4. An end 10
                        ' days after the month start is then pulled back to start + 3, so indices
                        ' up to 3 are marked.
                        Dim d As Integer = DateDiff(DateInterval.Day, i基準月_初日, #4/30/2023#) + 1
                        If d <= DateDiff(DateInterval.Day, i基準月_初日, i終了日) Then
                            i終了日 = fc.d日付関係.翌日または前日(i基準月_初日, d - 1)
                        End If
                        Dim d2 As Date = i開始日
                        While d2 <= i終了日
                            ' An empty array, as given to days after the cutoff, makes this write
                            ' raise IndexOutOfRangeException.
                            .ベッド_予約日List(CInt(DateDiff(DateInterval.Day, i基準月_初日, d2))) = True
                            d2 = fc.d日付関係.翌日または前日(d2, 1)
                        End While
                        Return
                    End With
                Next
            Next
        End Sub
        ''' <summary>
        ''' Counts beds free on the given 1-based day, along with how long each stays free. For each
        ''' bed not reserved on that day, the loop counts free days until the next reserved flag or
        ''' the end of the array.
        ''' </summary>
        Public Sub Getベッド空き状況(ByVal ioリスト As List(Of Myビュー_予約管理_日付別_Data), ByVal iビュー表示月の初日からの日数 As Integer, ByRef o介護施設_空きベッド数 As Integer, ByRef oショート_空きベッド数 As Integer, Optional i介護施設_空き日数 As Integer = 90, Optional iショート_空き日数 As Integer = 6)
            o介護施設_空きベッド数 = 0
            oショート_空きベッド数 = 0
            For Each od As Myビュー_予約管理_日付別_Data In ioリスト
                Dim oフロア情報 As Myビュー_予約管理_日付別_Data = od
                If od.ベッド情報リスト Is Nothing Then Continue For
                For Each ovベッド情報 As Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data In od.ベッド情報リスト
                    With ovベッド情報
                        If Not .ベッド_予約日List(iビュー表示月の初日からの日数 - 1) Then
                            Dim i空き続き日数 As Integer = 0
                            Dim xB As Integer = 0
                            ' With no reserved flag ahead, the loop finishes with xB equal to the
                            ' array length; Exit For leaves xB on the reserved index. Example: 10
                            ' flags, day 3, indices 2-4 free and 5 reserved give 3 free days. That
                            ' is below the default 6, so the bed is not counted for short stays.
                            For xB = iビュー表示月の初日からの日数 - 1 To (.ベッド_予約日List.Length - 1)
                                If .ベッド_予約日List(xB) Then
                                    Exit For
                                End If
                                i空き続き日数 += 1
                            Next
                            ' A threshold of -1 counts only beds free to the end of the array; any
                            ' other value counts beds whose free run reaches it. Both outputs use
                            ' the same run. The day must be at least 1 and within every bed's
                            ' array.
                            If -1 = iショート_空き日数 Then
                                If xB = .ベッド_予約日List.Length Then
                                    oショート_空きベッド数 = oショート_空きベッド数 + 1
                                End If
                            ElseIf -1 <> iショート_空き日数 Then
                                If iショート_空き日数 <= i空き続き日数 Then
                                    oショート_空きベッド数 = oショート_空きベッド数 + 1
                                End If
                            End If
                            If -1 = i介護施設_空き日数 Then
                                If xB = .ベッド_予約日List.Length Then
                                    o介護施設_空きベッド数 = o介護施設_空きベッド数 + 1
                                End If
                            ElseIf -1 <> i介護施設_空き日数 Then
                                If i介護施設_空き日数 <= i空き続き日数 Then
                                    o介護施設_空きベッド数 = o介護施設_空きベッド数 + 1
                                End If
                            End If

                        End If
                    End With
                Next
            Next
        End Sub
        ''' <summary>
        ''' Builds combo items for floor filtering. The display text is the building name, a space,
        ''' the floor and 階. The value is 建物情報 &amp; vbTab &amp; フロア, the format the 絞込み_フロア情報
        ''' filter compares against. Each pair is joined with vbCr for cSqlString.Add and split back
        ''' apart when read from its List.
        ''' </summary>
        Public Shared Function Makeフロア情報リスト(ByVal ioリスト As List(Of Myビュー_予約管理_日付別_Data)) As List(Of FCLib.cComboData)
            Dim ioComboリスト As New List(Of FCLib.cComboData)
            Dim ioリストSql As New FCLib.cSqlString
            For Each od As Myビュー_予約管理_日付別_Data In ioリスト
                Dim oフロア情報 As Myビュー_予約管理_日付別_Data = od
                ioリストSql.Add(c登録_NewType_部屋情報画面.Get建物名称(oフロア情報.建物情報) & " " & oフロア情報.フロア & "階" & vbCr & oフロア情報.建物情報 & vbTab & oフロア情報.フロア, True, "", ",", "")
            Next
            For Each s As String In ioリストSql.List
                Dim nnn As String() = Split(s, vbCr)
                ioComboリスト.Add(New FCLib.cComboData(nnn(0), nnn(1)))
            Next
            Return ioComboリスト
        End Function
    End Class

    ''' <summary>
    ''' Wheel events outside the control's size hand focus to the parent. Inside, each 120 units of
    ''' Delta is one row, sign flipped so turning the wheel toward the user scrolls down. The value
    ''' is clamped so the last page still fills the view. Example: Delta -120 at value 5 gives 6;
    ''' with Maximum 29 and LargeChange 23 it stops at 7.
    ''' </summary>
    Private Sub Panel1_MouseWheel(sender As Object, e As MouseEventArgs) Handles Panel1.MouseWheel
        If e.X < 0 OrElse e.X > Me.Width Then
            Me.Parent.Focus()
        ElseIf e.Y < 0 OrElse e.Y > Me.Height Then
            Me.Parent.Focus()
        Else
            Dim wheel As Integer = CInt(e.Delta * 1 / 120) * -1 + Me.VScrollBar1.Value
            If wheel < Me.VScrollBar1.Minimum Then wheel = Me.VScrollBar1.Minimum
            If wheel + Me.VScrollBar1.LargeChange > Me.VScrollBar1.Maximum + 1 Then wheel = Me.VScrollBar1.Maximum - Me.VScrollBar1.LargeChange + 1
            Me.VScrollBar1.Value = wheel
        End If
    End Sub

    ''' <summary>
    ''' Puts Nothing entries first, then orders by 建物情報, フロア情報 and 部屋 with VB string comparison.
    ''' Equal keys compare as 0, and List.Sort is not stable, so rooms with equal keys may come out
    ''' in any order.
    ''' </summary>
    Private Class sort部屋情報Data
        Implements IComparer(Of Myビュー_予約管理_日付別_Data)
        Public Function Compare(x As Myビュー_予約管理_日付別_Data, y As Myビュー_予約管理_日付別_Data) As Integer Implements IComparer(Of Myビュー_予約管理_日付別_Data).Compare
            If x Is Nothing AndAlso y Is Nothing Then Return 0
            If x Is Nothing AndAlso y IsNot Nothing Then Return -1
            If x IsNot Nothing AndAlso y Is Nothing Then Return 1
            If x.建物情報 < y.建物情報 Then Return -1
            If x.建物情報 > y.建物情報 Then Return 1
            If x.フロア情報 < y.フロア情報 Then Return -1
            If x.フロア情報 > y.フロア情報 Then Return 1
            If x.部屋 < y.部屋 Then Return -1
            If x.部屋 > y.部屋 Then Return 1
            Return 0
        End Function
    End Class

End Class
