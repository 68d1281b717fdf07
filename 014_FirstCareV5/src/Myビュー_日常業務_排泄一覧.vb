' Draws a one-day chart of excretion records. Each resident gets one row, with a name column on
' the left, a 24-hour grid on the right, an hour ruler above, and a movable time marker. Items
' supplies the rows, and VScrollBar1.Value is the first visible one; every paint and mouse handler
' maps a pixel to Items(Value + Fix(Y / mTimeHeight)). calc時間To座標Left_Width turns a record time
' into an x position for both painting and find, so hit tests line up with the drawn blocks.
' Clicks store the selected resident or record, the paint handlers read that selection, and
' double-clicks raise the two events for the host to handle.
Imports FCLib

Public Class Myビュー_日常業務_排泄一覧

    ''' <summary>
    ''' Data for one resident row; 個別パラメータリスト holds the records that are drawn in the row and
    ''' hit-tested there.
    ''' </summary>
    Public Class 排泄一覧_パラメータ
        Public FK_利用者 As String
        Public 氏名 As String
        Public 一覧データ As c一覧表示_データクラス
        Public 個別パラメータリスト As List(Of cV4_日常業務_排泄管理_利用者.c排泄_Data)
        Public 利用者単位集計データ As cV4_日常業務_排泄管理_利用者.排泄_利用者単位集計データ
    End Class

    ''' <summary>
    ''' Raised on a double-click in the name column, but only when a resident was selected by the
    ''' MouseDown that comes before it.
    ''' </summary>
    Public Event _My氏名DoubleClick(ByVal sender As Myビュー_日常業務_排泄一覧, ByVal SelectedFK_利用者 As String)
    ''' <summary>
    ''' Raised with either the record under the cursor or a new record pre-filled with the resident
    ''' and the clicked hour.
    ''' </summary>
    Public Event _MyスケジュールDoubleClick(ByVal sender As Myビュー_日常業務_排泄一覧, ByVal Selected排泄パラメータ As cV4_日常業務_排泄管理_利用者.c排泄_Data)

    ''' <summary>
    ''' Rows in display order; the scrollbar indexes into this list, so it must be set before the
    ''' mouse handlers run.
    ''' </summary>
    Private mItems As List(Of 排泄一覧_パラメータ)
    Public 対象日 As Date
    ''' <summary>
    ''' Hour of day shown at the left edge of the grid; the ruler labels and every time-to-pixel
    ''' conversion count from this hour.
    ''' </summary>
    Private mビュー_開始時間 As Integer = 0
    ''' <summary>
    ''' Pixel width of one hour column; the grid lines and ruler ticks are spaced by it.
    ''' </summary>
    Private mTimeWidth As Integer = 28
    Private mTimeHeight As Integer = 17
    ''' <summary>
    ''' Number of rows painted at once; it also serves as the scrollbar page size once Items is set.
    ''' </summary>
    Private m表示利用者数 As Integer = 27
    ''' <summary>
    ''' Pixels per minute across the grid box. For example, a 672-pixel box gives 672 / 1440 ≈
    ''' 0.467, so one hour spans 28 pixels, which matches mTimeWidth.
    ''' </summary>
    Private m1分当りのドット数 As Double
    Private mSelectedスケジュール As cV4_日常業務_排泄管理_利用者.c排泄_Data
    Private mSelected利用者 As String
    Private m氏名ToolTipX As Integer = 0
    Private m氏名ToolTipY As Integer = 0
    Private mスケジュールToolTipX As Integer = 0
    Private mスケジュールToolTipY As Integer = 0
    ''' <summary>
    ''' FK_利用者 of the row under the mouse; the name column paints that row grey.
    ''' </summary>
    Private IsMouseMovedKey As String = ""

    Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        '-スクロールバー初期化
        With Me.VScrollBar1
            .Value = 0
            .Minimum = 0
            .LargeChange = Fix(m表示利用者数 / 2)
            .SmallChange = 1
            .Enabled = False
        End With
        ' Computed from the designer width, so a resize after construction does not update it.
        Me.m1分当りのドット数 = Me.picスケジュール1.Width / (24 * 60)

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If _Isデザインモード() = True Then Exit Sub

        '---初期化
        Me.対象日 = fc.d日付関係.当日(False)

    End Sub

    Public Property Items() As List(Of 排泄一覧_パラメータ)
        Get
            Return Me.mItems
        End Get
        Set(ByVal value As List(Of 排泄一覧_パラメータ))
            If _Isデザインモード() = True Then Exit Property
            If Me.mItems Is Nothing Then Me.mItems = New List(Of 排泄一覧_パラメータ)
            If value Is Nothing Then Exit Property

            ' A new list clears both selections so that no stale record or resident stays
            ' outlined.
            Me.Click利用者 = ""
            Me.Clickスケジュール = Nothing

            '-リストの診断
            '利用者数に変更がある場合は新規作成
            If value.Count <> Me.mItems.Count Then
                Me.mItems = New List(Of 排泄一覧_パラメータ)
                With Me.VScrollBar1
                    .Value = 0
                    .LargeChange = Me.m表示利用者数
                    .Maximum = Math.Max(.Minimum, value.Count - 1)
                    .Enabled = (.LargeChange <= .Maximum)
                End With
            End If
            Me.mItems = value
        End Set
    End Property

    Public ReadOnly Property _Myビュー開始時間() As Integer
        Get
            Return Me.mビュー_開始時間
        End Get
    End Property

    Public Property Clickスケジュール() As cV4_日常業務_排泄管理_利用者.c排泄_Data
        Get
            Return Me.mSelectedスケジュール
        End Get
        Set(ByVal value As cV4_日常業務_排泄管理_利用者.c排泄_Data)
            Me.mSelectedスケジュール = value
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
    '----------------------------------------------------------------
    Private Sub Myビュー_日常業務デイ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Private Sub picゲージ_Paint(sender As Object, e As PaintEventArgs) Handles picゲージ.Paint
        Dim g As Graphics = e.Graphics
        Dim pos1 As Integer = 0
        Dim h1 As Integer
        For i1 As Integer = 0 To 24
            ' Hours wrap past 23. With a start hour of 0, i1 = 24 gives the label 0 at the right
            ' edge, and the loop exits before drawing a 25th bar.
            h1 = (i1 + Me.mビュー_開始時間)
            If 23 < h1 Then h1 = h1 - 24
            pos1 = Me.picスケジュール1.Left + i1 * Me.mTimeWidth

            If 0 = i1 Mod 2 Then
                fc.gグラフィック関係.draw文字列(g, pos1 - 5, 4, h1, Color.Black)
            End If
            If 24 = i1 Then Exit For
            Dim c1 As Color = Color.Blue
            ' The bar colour bands the hours: light green for 6–8 and 18–22, yellow for 8–18, and
            ' blue otherwise.
            If (6 <= h1 AndAlso h1 < 8) OrElse (18 <= h1 AndAlso h1 < 22) Then
                c1 = Color.FromArgb(126, 255, 129)

            ElseIf (8 <= h1 AndAlso h1 < 18) Then
                c1 = Color.Yellow
            End If

            fc.gグラフィック関係.draw直線(g, pos1, 16, pos1 + Me.mTimeWidth - 1, 16, c1, 1)
        Next
    End Sub
    Private Sub pic氏名1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles pic氏名1.MouseDoubleClick
        If "" <> Me.mSelected利用者 Then
            RaiseEvent _My氏名DoubleClick(Me, Me.mSelected利用者)
        End If
    End Sub
    Private Sub pic氏名1_MouseDown(sender As Object, e As MouseEventArgs) Handles pic氏名1.MouseDown
        'クリック行を求める
        Dim rowNo As Integer = Fix(e.Y / Me.mTimeHeight)
        Dim riyosyaIndex As Integer = Me.VScrollBar1.Value + rowNo
        '-利用者クリック
        Me.mSelectedスケジュール = Nothing
        Me.picスケジュール1.Refresh()
        Me.mSelected利用者 = ""
        If rowNo < Me.Items.Count Then
            Me.mSelected利用者 = Me.Items(riyosyaIndex).FK_利用者

            ' Clears the selection in m利用者リスト and refreshes it, then publishes the chosen key
            ' through mFirstCare_共通情報 so other views follow the same resident.
            m利用者リスト.mClick利用者_内部キー = ""
            m利用者リスト.UnSelectRiyosyaList()
            m利用者リスト.RenewRiyosyaList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, False)

            mFirstCare_共通情報.Selected利用者Key = Me.mSelected利用者
        End If
        Me.pic氏名1.Refresh()
    End Sub
    Private Sub pic氏名1_MouseLeave(sender As Object, e As EventArgs) Handles pic氏名1.MouseLeave
        Me.ToolTip1.Hide(Me.pic氏名1)
    End Sub
    Private Sub pic氏名1_MouseMove(sender As Object, e As MouseEventArgs) Handles pic氏名1.MouseMove
        'クリック行を求める
        Dim rowNo As Integer = Fix(e.Y / Me.mTimeHeight)
        Dim riyosyaIndex As Integer = Me.VScrollBar1.Value + rowNo
        If rowNo >= Items.Count Then
            Me.ToolTip1.Hide(Me.pic氏名1) : Exit Sub
        End If

        Me.pic氏名1.Focus()

        ' The tooltip is reshown only when the position changes, which avoids redrawing on
        ' MouseMove events that carry the same coordinates.
        If e.X = Me.m氏名ToolTipX AndAlso e.Y = Me.m氏名ToolTipY Then
        Else
            Me.m氏名ToolTipX = e.X : Me.m氏名ToolTipY = e.Y
            Me.IsMouseMovedKey = Items(riyosyaIndex).FK_利用者
            Me.pic氏名1.Refresh()

            Dim s As String = ""
            Dim c As Myビュー_日常業務_排泄一覧.排泄一覧_パラメータ = Items(riyosyaIndex)
            c = Nothing
            Me.ToolTip1.Show(s, Me.pic氏名1, e.X + 5, e.Y + 10)
        End If
    End Sub
    Private Sub pic氏名1_Paint(sender As Object, e As PaintEventArgs) Handles pic氏名1.Paint
        If _Isデザインモード() = True Then Exit Sub
        Dim g As Graphics = e.Graphics

        ' The font is created on each paint and disposed at the end of the handler.
        Dim f1 As New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        Dim data As g3D_Data
        ' All m表示利用者数 rows are drawn even when fewer residents exist; rows past the end get a
        ' blank button.
        For i1 As Integer = 0 To Me.m表示利用者数 - 1
            Dim riyosyaIndex As Integer = Me.VScrollBar1.Value + i1

            data = New g3D_Data
            data.Isグラデーション = False
            data.表面色 = Color.White
            data.明影色 = Color.FromArgb(244, 248, 251)
            data.暗影色 = Color.FromArgb(155, 155, 155)
            data.文字フォント = f1
            data.文字色 = Color.Black
            data.文字表示位置 = FCLib.en.表示位置.左
            If _Isデザインモード() = True Then
                data.文字列 = (i1 + 1) & "人目"
            Else
                If riyosyaIndex < Items.Count Then
                    data.文字列 = mCashManager.Get利用者情報(Items(riyosyaIndex).FK_利用者).simei
                End If

            End If

            If _Isデザインモード() = False Then
                If riyosyaIndex < Items.Count Then
                    If Me.IsMouseMovedKey = Items(riyosyaIndex).FK_利用者 Then
                        data.表面色 = Color.FromArgb(200, 200, 200)
                    End If
                End If
            End If

            ' Each button fills its row down to 1 pixel above the next row, which leaves the row
            ' separators visible.
            fc.gグラフィック関係.draw3Dボタン(g, 0, i1 * Me.mTimeHeight, Me.pic氏名1.Width + 1, i1 * Me.mTimeHeight + Me.mTimeHeight - 1, data)

            If _Isデザインモード() = False Then
                If riyosyaIndex < Items.Count Then
                    ' The blue outline marks the row whose key matches the resident chosen in
                    ' MouseDown.
                    If Items(riyosyaIndex).FK_利用者 = Me.mSelected利用者 Then
                        fc.gグラフィック関係.draw四角形(g, 1, i1 * Me.mTimeHeight, Me.pic氏名1.Width - 1, i1 * Me.mTimeHeight + Me.mTimeHeight - 1 - 1, Color.Blue, 1)
                    End If
                End If
            End If
        Next
        f1.Dispose()
    End Sub
    Private Sub picスケジュール1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles picスケジュール1.MouseDoubleClick

        ' MouseDown has already run find, so a double-click on an existing block reports that
        ' record instead of creating one.
        If mSelectedスケジュール IsNot Nothing Then
            RaiseEvent _MyスケジュールDoubleClick(Me, mSelectedスケジュール)
            Exit Sub
        End If
        '---新規スケジュールの場合
        Dim s As New cV4_日常業務_排泄管理_利用者.c排泄_Data
        ' Converts x to minutes from the view start. For example, X = 300 at 0.467 pixels per
        ' minute is about 643 minutes; floored to 10 hours, that gives 10:00 when the view starts
        ' at 0.
        Dim i分 As Double = (e.X / m1分当りのドット数)
        'クリック行を求める
        Dim rowNo As Integer = Fix(e.Y / Me.mTimeHeight)
        Dim riyosyaIndex As Integer = Me.VScrollBar1.Value + rowNo
        If riyosyaIndex >= Items.Count Then Exit Sub

        Dim p As 排泄一覧_パラメータ = Items(riyosyaIndex)

        Dim d As Date = DateJp.CDate(fc.d日付関係.西暦YMD(Me.対象日) & " " & mビュー_開始時間 & ":0:0").AddHours(Math.Floor(i分 / 60))
        s.記録日時 = d
        s.Isダブルクリック新規 = True
        s.FK_利用者 = p.FK_利用者
        RaiseEvent _MyスケジュールDoubleClick(Me, s)

    End Sub
    Private Sub picスケジュール1_MouseLeave(sender As Object, e As EventArgs) Handles picスケジュール1.MouseLeave
        Me.ToolTip1.Hide(Me.picスケジュール1)
    End Sub
    Private Sub picスケジュール1_MouseDown(sender As Object, e As MouseEventArgs) Handles picスケジュール1.MouseDown
        ' Selecting a record clears the resident selection in the name column, and the reverse
        ' happens in pic氏名1_MouseDown.
        mSelected利用者 = "" : pic氏名1.Refresh()
        Me.mSelectedスケジュール = Me.find(e.X, e.Y)
        If Me.mSelectedスケジュール IsNot Nothing Then
            mFirstCare_共通情報.Selected利用者Key = mSelectedスケジュール.FK_利用者
        End If
        Me.picスケジュール1.Refresh()

    End Sub
    Private Sub picスケジュール1_MouseMove(sender As Object, e As MouseEventArgs) Handles picスケジュール1.MouseMove

        'クリック行を求める
        Dim rowNo As Integer = Fix(e.Y / Me.mTimeHeight)
        Dim riyosyaIndex As Integer = Me.VScrollBar1.Value + rowNo
        If rowNo >= Items.Count Then
            Me.ToolTip1.Hide(Me.picスケジュール1) : Exit Sub
        End If
        ' Hovering over the grid also highlights the matching name row.
        Me.IsMouseMovedKey = Items(riyosyaIndex).FK_利用者
        Me.pic氏名1.Refresh()

        Me.picスケジュール1.Focus()
        Dim anything As Boolean = False
        Dim s As cV4_日常業務_排泄管理_利用者.c排泄_Data = Me.find(e.X, e.Y)
        If s Is Nothing Then
            Me.ToolTip1.Hide(Me.picスケジュール1)
            Exit Sub
        End If

        ' The tooltip text is built only when the cursor has moved, because it performs cache
        ' lookups for names on each build.
        If e.X = Me.mスケジュールToolTipX AndAlso e.Y = Me.mスケジュールToolTipY Then
        Else
            Me.mスケジュールToolTipX = e.X : Me.mスケジュールToolTipY = e.Y
            Dim t As String = ""
            With s
                t &= "【利用者】" & mCashManager.Get利用者情報(.FK_利用者).simei & vbCrLf
                t &= "【記録日時】" & fc.d日付関係.和暦YMDHM(.記録日時) & vbCrLf
                t &= "【記録者】" & mCashManager.Get職員情報(.記録者).氏名 & vbCrLf
                ' 排泄用具 is tab-separated and is shown comma-joined; for example, two tools
                ' separated by a tab appear as "A,B".
                Dim str() As String = Split(.排泄用具, vbTab)
                For ii1 As Integer = 0 To str.Length - 1
                    t &= str(ii1)
                    If ii1 <> str.Length - 1 Then
                        t &= ","
                    End If
                Next
                t &= vbCrLf
                ' The incontinence line is added only when 失禁 equals "1"; any other value leaves
                ' the line out.
                If .失禁 = "1" Then
                    t &= "失禁あり" & vbCrLf
                End If
                t &= "【排尿量】" & .排尿量 & vbCrLf
                t &= "【排尿形態】" & .排尿形態 & vbCrLf
                t &= "【排便量】" & .排便量 & vbCrLf
                t &= "【排便形態】" & .排便形態 & vbCrLf
                t &= "【コメント】" & .コメント
            End With
            Me.ToolTip1.Show(t, Me.picスケジュール1, e.X + 5, e.Y + 10)
        End If


    End Sub
    Private Function find(ByVal x As Integer, ByVal y As Integer) As cV4_日常業務_排泄管理_利用者.c排泄_Data
        '領域内での最下位に存在する項目を返す
        Dim rowNo As Integer = Fix(y / Me.mTimeHeight)
        Dim riyosyaIndex As Integer = Me.VScrollBar1.Value + rowNo
        If riyosyaIndex >= Items.Count Then Return Nothing
        ' Scanning from last to first returns the latest-listed record when several overlap at x,
        ' which is also the one drawn on top.
        For i1 As Integer = Items(riyosyaIndex).個別パラメータリスト.Count - 1 To 0 Step -1
            Dim pos1 As Integer = 0, width1 As Integer = 0
            Dim s As cV4_日常業務_排泄管理_利用者.c排泄_Data = Items(riyosyaIndex).個別パラメータリスト(i1)
            With s
                ' Records are compared by date string, so only those on 対象日 can be hit; this
                ' matches the skip in the paint loop.
                If fc.d日付関係.和暦YMD(.記録日時, False) <> fc.d日付関係.和暦YMD(Me.対象日, False) Then Continue For
                calc時間To座標Left_Width(False, s.記録日時, s._記録終了時間, pos1, width1)
                ' Both edges count as inside, so a click on the last pixel of a block still
                ' selects it.
                If pos1 <= x AndAlso x <= pos1 + width1 Then
                    Return s
                End If
            End With
        Next
        Return Nothing
    End Function
    Private Sub picスケジュール1_Paint(sender As Object, e As PaintEventArgs) Handles picスケジュール1.Paint
        If _Isデザインモード() = True Then Exit Sub
        Dim g As Graphics = e.Graphics

        '背景描画 ---------------------------------
        Dim data As New g3D_Data
        data.Isグラデーション = False
        data.表面色 = Color.FromArgb(245, 245, 245)
        data.明影色 = Color.White
        data.暗影色 = Color.FromArgb(155, 155, 155)
        ' The background and grid are drawn before the records so the record blocks cover the
        ' lines.
        fc.gグラフィック関係.draw3D矩形(g, 0, 0, Me.picスケジュール1.Width - 1, Me.picスケジュール1.Height - 1, data)

        'ドレイン枠
        Dim posy1 As Integer, posx1 As Integer
        ' Each separator is drawn as a light line plus a dark line one pixel above it, giving a
        ' recessed 3D look; a light dot then marks each crossing.
        For i1 As Integer = 1 To Me.m表示利用者数 - 1
            posy1 = i1 * Me.mTimeHeight
            fc.gグラフィック関係.draw直線(g, 0, posy1, Me.picスケジュール1.Width - 1 - 1, posy1, data.明影色, 1)
        Next
        '時間軸_明色
        For i1 As Integer = 1 To 23
            posx1 = i1 * mTimeWidth
            fc.gグラフィック関係.draw直線(g, posx1, 0, posx1, Me.picスケジュール1.Height - 1 - 1, data.明影色, 1)
        Next

        '時間軸_暗色
        For i1 As Integer = 1 To Me.m表示利用者数 - 1
            posy1 = i1 * mTimeHeight - 1
            fc.gグラフィック関係.draw直線(g, 0, posy1, Me.picスケジュール1.Width - 1, posy1, data.暗影色, 1)
        Next
        For i1 As Integer = 1 To 23
            posx1 = i1 * mTimeWidth - 1
            fc.gグラフィック関係.draw直線(g, posx1, 0, posx1, Me.picスケジュール1.Height - 1, data.暗影色, 1)
        Next

        For i1 As Integer = 1 To Me.m表示利用者数
            posy1 = i1 * mTimeHeight - 1
            For ii1 As Integer = 1 To 24
                posx1 = ii1 * mTimeWidth - 1
                fc.gグラフィック関係.draw点(g, posx1, posy1, data.明影色)
            Next
        Next

        If _Isデザインモード() = True Then Exit Sub

        Dim iy1 As Integer

        'スケジュール--------------------------------------------------
        'ここから インスタンス生成
        Dim f1 As New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        Dim riyosyaIndex As Integer
        Dim posx As Integer, posy As Integer, width1 As Integer, height1 As Integer
        For i1 As Integer = 0 To Me.m表示利用者数 - 1
            riyosyaIndex = Me.VScrollBar1.Value + i1
            If riyosyaIndex >= Items.Count Then Continue For
            For Each s As cV4_日常業務_排泄管理_利用者.c排泄_Data In Items(riyosyaIndex).個別パラメータリスト
                iy1 = 0
                posx = 0 : posy = 0 : height1 = 0
                posy = i1 * Me.mTimeHeight
                height1 = Me.mTimeHeight - 1
                With s
                    If fc.d日付関係.和暦YMD(.記録日時, False) <> fc.d日付関係.和暦YMD(Me.対象日, False) Then Continue For
                    calc時間To座標Left_Width(False, s.記録日時, s._記録終了時間, iy1, posx)
                    ' When both urine and stool amounts are filled in, the block is split into an
                    ' upper half in the urine colour and a lower half in the stool colour. With a
                    ' row height of 17, height1 is 16 and each half is 8 pixels tall.
                    If s.排尿量 <> "" And s.排便量 <> "" Then
                        data.表面色 = mBrivariaModule.m排尿Color
                        data.暗影色 = Color.Gray
                        fc.gグラフィック関係.draw3Dボタン(g, iy1, posy, iy1 + posx - 1, posy + CInt(height1 / 2), data)

                        posy = posy + CInt(height1 / 2)
                        data.表面色 = mBrivariaModule.m排便Color
                        data.暗影色 = Color.Gray
                        data.明影色 = Color.White
                        fc.gグラフィック関係.draw3Dボタン(g, iy1, posy, iy1 + posx - 1, posy + CInt(height1 / 2), data)
                    Else
                        ' A record with only one amount, or none, is drawn in its own _色 over the
                        ' full row height.
                        data.表面色 = ._色
                        data.暗影色 = Color.Gray
                        data.明影色 = Color.White
                        fc.gグラフィック関係.draw3Dボタン(g, iy1, posy, iy1 + posx - 1, posy + height1, data)

                    End If

                End With
            Next
        Next
        f1.Dispose()
        '---------------------------------------------------------------
    End Sub
    '時間を座標に変換
    Private Sub calc時間To座標Left_Width(ByVal isKikan As Boolean, ByVal kaisiBi As Date, ByVal syuryoBi As Date, ByRef left As Integer, ByRef width As Integer)
        ' Times before the view start are clamped to x = 0, so earlier records on the same day are
        ' drawn at the left edge.
        Dim ビュー開始日時 As Date = DateJp.CDate(fc.d日付関係.西暦YMD(Me.対象日) & " " & mビュー_開始時間 & ":0:0")
        '---Left
        Dim dYM1 As Long
        Dim sdate As Date = kaisiBi
        If sdate < ビュー開始日時 Then sdate = ビュー開始日時
        dYM1 = DateDiff(DateInterval.Minute, ビュー開始日時, sdate)
        If isKikan = True Then dYM1 = 0
        left = dYM1 * Me.m1分当りのドット数
        '---Width
        dYM1 = DateDiff(DateInterval.Minute, kaisiBi, syuryoBi)
        width = dYM1 * Me.m1分当りのドット数
        If isKikan = True Then width = Me.picスケジュール1.Width
        ' This assignment overrides both earlier width values, so every block is 15 minutes' worth
        ' of pixels wide (about 7 pixels at 0.467 per minute).
        width = Me.m1分当りのドット数 * 15
    End Sub

    Private Sub pic時間軸_Paint(sender As Object, e As PaintEventArgs) Handles pic時間軸.Paint
        Dim g As Graphics = e.Graphics

        fc.gグラフィック関係.draw四角形(g, 0, 0, 1, Me.pic時間軸.Height, Color.FromArgb(136, 136, 255), 1)
        fc.gグラフィック関係.draw直線(g, 2, 0, 2, Me.pic時間軸.Height, Color.FromArgb(85, 85, 192), 1)
    End Sub
    Public Sub Set時間軸(ByVal i指定時刻 As Date)
        Dim ビュー開始日時 As Date = DateJp.CDate(fc.d日付関係.西暦YMD(Me.対象日) & " " & mビュー_開始時間 & ":0:0")
        Dim ビュー終了日時 As Date
        ' The view ends one hour before its start on the next day, at :59:59. For a start hour of
        ' 0 this becomes 23:59:59 on the same day, because the next-day offset applies only when
        ' the end hour is below the start hour.
        Dim 終了時間 As Integer = mビュー_開始時間 - 1
        If 終了時間 < 0 Then 終了時間 = 23
        ビュー終了日時 = DateJp.CDate(DateSerial(Year(ビュー開始日時), Month(ビュー開始日時), fc.d日付関係.日付D_Int(ビュー開始日時) + If(終了時間 < mビュー_開始時間, 1, 0)) & " " & 終了時間 & ":59:59")
        '---時間軸外の場合、非表示にする
        If ビュー開始日時 > i指定時刻 OrElse i指定時刻 > ビュー終了日時 Then
            Me.pic時間軸.Visible = False
            Exit Sub
        End If

        With Me.pic時間軸
            '---Left
            Dim dYM1 As Long = DateDiff(DateInterval.Minute, ビュー開始日時, i指定時刻)
            Dim left1 As Integer = dYM1 * Me.m1分当りのドット数
            .Left = Me.picスケジュール1.Left + left1
            .Visible = True
        End With
    End Sub

    ''' <summary>
    ''' Both panes are repainted on every scroll so that the name rows and the record rows stay
    ''' aligned.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(sender As Object, e As EventArgs) Handles VScrollBar1.ValueChanged
        Me.picスケジュール1.Refresh()
        Me.pic氏名1.Refresh()
    End Sub
    Private Sub Myビュー_日常業務デイ_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
    End Sub
    Private Sub Panel1_MouseWheel(sender As Object, e As MouseEventArgs) Handles Panel1.MouseWheel
        ' A wheel event outside the control hands focus back to the parent without scrolling.
        If e.X < 0 OrElse e.X > Me.Width OrElse e.Y < 0 OrElse _
         e.Y > Me.Height Then
            Me.Parent.Focus() : Exit Sub
        End If

        ' Each 120-unit wheel notch moves one row, and a positive delta scrolls up. The value is
        ' clamped so the last page stays full: with 40 residents, Maximum is 39 and LargeChange is
        ' 27, so the highest value is 13.
        Dim ybase As Integer = (CInt(e.Delta * 1 / 120) * -1) + Me.VScrollBar1.Value
        If ybase < Me.VScrollBar1.Minimum Then ybase = Me.VScrollBar1.Minimum
        If ybase + Me.VScrollBar1.LargeChange > Me.VScrollBar1.Maximum + 1 Then ybase = Me.VScrollBar1.Maximum - Me.VScrollBar1.LargeChange + 1
        If ybase < Me.VScrollBar1.Minimum Then ybase = Me.VScrollBar1.Minimum
        Me.VScrollBar1.Value = ybase
    End Sub
End Class
