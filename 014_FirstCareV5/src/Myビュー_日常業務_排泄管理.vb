' A weekly grid control drawn on PictureBox1 that places excretion records as small blocks, with
' seven day columns ending at My基準年月日 and 24 hour rows. Each paint goes through drawGraph to
' draw背景と目盛, which recomputes the shared layout fields (grid size, row height, column width)
' before drawing. calc日付To座標 and find then use those fields to map a record to a rectangle and a
' mouse point back to a record. Mouse handling therefore depends on at least one paint having
' happened. Hovering shows a tooltip with the record's details. Double-clicking raises
' _My排泄管理DoubleClick with either the record under the cursor or a new record set to the clicked
' day and hour.
Imports FCLib

Public Class Myビュー_日常業務_排泄管理

    ''' <summary>
    ''' Raised with the hit record, or with a new c排泄_Data whose 記録日時 is the clicked day at the
    ''' clicked hour and whose Isダブルクリック新規 is True.
    ''' </summary>
    Public Event _My排泄管理DoubleClick(sender As Myビュー_日常業務_排泄管理, Selected排泄管理パラメータ As cV4_日常業務_排泄管理_利用者.c排泄_Data)


    Dim m左側_時間幅 As Integer = 80
    Public Property _My左側_時間幅() As Integer
        Get
            Return m左側_時間幅
        End Get
        Set(value As Integer)
            m左側_時間幅 = value
        End Set
    End Property
    ''' <summary>
    ''' Both are set on every paint (PictureBox size minus 120 and minus 70), and the double-click
    ''' bounds check reads them.
    ''' </summary>
    Dim m週間ビュー幅 As Integer
    Dim m週間ビュー高さ As Integer
    Dim m排泄_Data As List(Of cV4_日常業務_排泄管理_利用者.c排泄_Data)

    ''' <summary>
    ''' Returns Nothing in design mode. Otherwise it creates an empty list on first read, so callers
    ''' outside design mode never see Nothing.
    ''' </summary>
    Public Property Items() As List(Of cV4_日常業務_排泄管理_利用者.c排泄_Data)
        Get
            If fc._Isデザインモード Then
                Items = Nothing
                Exit Property
            End If
            If m排泄_Data Is Nothing Then Clear()
            Return m排泄_Data
        End Get
        Set(ByVal Value As List(Of cV4_日常業務_排泄管理_利用者.c排泄_Data))
            ' Assigning Nothing is ignored, so the list cannot be reset to Nothing; use Clear to
            ' empty it.
            If Value Is Nothing Then Exit Property
            If m排泄_Data Is Nothing Then Clear()
            m排泄_Data = Value
        End Set
    End Property
    ''' <summary>
    ''' Replaces the list with a new one instead of clearing it, so a list passed in through Items
    ''' is left untouched.
    ''' </summary>
    Public Sub Clear()
        m排泄_Data = New List(Of cV4_日常業務_排泄管理_利用者.c排泄_Data)
    End Sub

    Dim mSelectedスケジュール As cV4_日常業務_排泄管理_利用者.c排泄_Data
    ''' <summary>
    ''' drawGraph compares each item to this with Equals and outlines the match in blue. Setting it
    ''' does not repaint, so call Refresh afterwards.
    ''' </summary>
    Public Property Clickスケジュール() As cV4_日常業務_排泄管理_利用者.c排泄_Data
        Get
            Return mSelectedスケジュール
        End Get
        Set(ByVal Value As cV4_日常業務_排泄管理_利用者.c排泄_Data)
            mSelectedスケジュール = Value
        End Set
    End Property


    Public My基準年月日 As Date = Now()

    ''' <summary>
    ''' Index 0 is left at the default Date, and indices 1 to 7 run from six days before My基準年月日 up
    ''' to that day. The array is rebuilt on every read, including each loop pass in calc日付To座標.
    ''' </summary>
    Public ReadOnly Property 週間日付リスト() As Date()
        Get
            Dim oRet(7) As Date
            oRet(1) = fc.d日付関係.翌日または前日(My基準年月日, -6)
            oRet(2) = fc.d日付関係.翌日または前日(My基準年月日, -5)
            oRet(3) = fc.d日付関係.翌日または前日(My基準年月日, -4)
            oRet(4) = fc.d日付関係.翌日または前日(My基準年月日, -3)
            oRet(5) = fc.d日付関係.翌日または前日(My基準年月日, -2)
            oRet(6) = fc.d日付関係.翌日または前日(My基準年月日, -1)
            oRet(7) = My基準年月日
            Return oRet
        End Get
    End Property

    Public Overrides Sub Refresh()
        PictureBox1.Refresh()
    End Sub

    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        ToolTip1.Hide(PictureBox1)
    End Sub

    ''' <summary>
    ''' The last cursor position that showed a tooltip, so a MouseMove at the same point does not
    ''' rebuild and re-show it.
    ''' </summary>
    Dim mスケジュールToolTipX As Integer = 0
    Dim mスケジュールToolTipY As Integer = 0
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove

        ' Hit testing uses the layout fields from the last paint.
        Dim oData = find(e.X, e.Y)
        If oData Is Nothing Then
            ToolTip1.Hide(PictureBox1)
            Exit Sub
        End If

        If e.X = mスケジュールToolTipX AndAlso e.Y = mスケジュールToolTipY Then Exit Sub

        mスケジュールToolTipX = e.X
        mスケジュールToolTipY = e.Y

        Dim oT As String = ""

        With oData
            oT &= "【利用者】" & mCashManager.Get利用者情報(.FK_利用者).simei & vbCrLf
            oT &= "【記録日時】" & fc.d日付関係.和暦YMDHM(.記録日時) & vbCrLf
            oT &= "【記録者】" & mCashManager.Get職員情報(.記録者).氏名 & vbCrLf
            ' 排泄用具 holds tab-separated items that are joined with commas, e.g. "A<tab>B" becomes
            ' "A,B".
            Dim buf() As String = Split(.排泄用具, vbTab)
            For i As Integer = 0 To buf.Length - 1
                oT = oT & buf(i)
                If i <> buf.Length - 1 Then
                    oT = oT & ","
                End If
            Next
            oT = oT & vbCrLf
            If .失禁 = "1" Then
                oT = oT & "失禁あり" & vbCrLf
            End If
            oT = oT & "【排尿量】" & .排尿量 & vbCrLf
            oT = oT & "【排尿形態】" & .排尿形態 & vbCrLf
            oT = oT & "【排便量】" & .排便量 & vbCrLf
            oT = oT & "【排便形態】" & .排便形態 & vbCrLf
            oT = oT & "【コメント】" & .コメント
        End With
        Me.ToolTip1.Show(oT, PictureBox1, e.X + 10, e.Y + 5)

    End Sub

    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        drawGraph(e.Graphics)
    End Sub

    ''' <summary>
    ''' All layout is computed inside draw背景と目盛 from the PictureBox size. The bounds passed to it
    ''' are not used there.
    ''' </summary>
    Private Sub drawGraph(g As Graphics)

        Const cLeft余白 As Integer = 0
        Const cRight余白 As Integer = 1
        Const cTop余白 As Integer = 0
        Const cBottom余白 As Integer = 0
        Dim x1 As Integer = cLeft余白
        Dim x2 As Integer = Me.PictureBox1.Width - cRight余白 - 1
        Dim y1 As Integer = cTop余白
        Dim y2 As Integer = Me.PictureBox1.Height - cBottom余白 - 1

        draw背景と目盛(g, 0, y1, 0, y2)

    End Sub

    Dim m行の高さ As Integer
    Private Sub draw背景と目盛(g As Graphics, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
        Const mst時間幅 As Integer = 10
        ' The 60-pixel strips left and right of the grid hold the hour labels, and the grid starts
        ' 10 pixels from the top.
        m週間ビュー幅 = Me.PictureBox1.Width - 120
        m週間ビュー高さ = Me.PictureBox1.Height - 70
        Dim d3 As New g3D_Data
        Dim d文字Color As Color = Color.White

        d3.Isグラデーション = False
        d3.表面色 = Color.FromArgb(230, 230, 230)
        d3.明影色 = Color.White
        d3.暗影色 = Color.FromArgb(153, 153, 153)

        Dim left As Integer = 60
        Dim right As Integer = 60 + m週間ビュー幅
        Dim top As Integer = 10
        Dim bottom As Integer = 10 + m週間ビュー高さ

        ' Row height is taken from bottom, which includes the 10-pixel top margin. For example, a
        ' height of 550 gives a grid of 480 and bottom 490, so CInt(490/24) = 20. calc日付To座標, find
        ' and the double-click handler all share this value.
        m行の高さ = CInt(bottom / 24)
        ' Column width, e.g. a width of 820 gives a grid of 700 and columns of 100.
        mスケジュールの表示幅 = CInt(m週間ビュー幅 / 7)


        fc.gグラフィック関係.draw3D矩形(g, left, top, right - 1, bottom - 1, d3)

        ' Light lines are drawn first, and dark lines one pixel above or left of them are drawn
        ' later, giving each grid line a two-tone edge.
        For x As Integer = 1 To 24
            Dim xwork As Integer = x * CInt(m週間ビュー高さ / 24) + top
            fc.gグラフィック関係.draw直線(g, left, xwork, right - 1 - 1, xwork, d3.明影色, 1)
        Next

        Dim left_minus1 As Integer = 0
        ' Only the first column line adds the left offset, and later lines step from the previous
        ' one. With 100-pixel columns the light lines fall at x = 160, 260 … 760.
        For x As Integer = 1 To 7
            Dim xwork As Integer = left_minus1 + CInt(m週間ビュー幅 / 7)
            If x = 1 Then
                xwork = xwork + left
            End If
            fc.gグラフィック関係.draw直線(g, xwork, top, xwork, bottom - 1 - 1, d3.明影色, 1)
            left_minus1 = xwork
        Next

        For x As Integer = 1 To 24
            Dim xwork As Integer = x * CInt(m週間ビュー高さ / 24) + top - 1
            fc.gグラフィック関係.draw直線(g, left, xwork, right - 1, xwork, d3.暗影色, 1)
        Next

        left_minus1 = 0
        ' Dark lines sit one pixel left of the light ones (159, 259 …), because left_minus1 is
        ' reset to xwork + 1 after each line.
        For x As Integer = 1 To 7
            Dim xwork As Integer = left_minus1 + CInt(m週間ビュー幅 / 7) - 1
            If x = 1 Then
                xwork = xwork + left
            End If
            fc.gグラフィック関係.draw直線(g, xwork, top, xwork, bottom - 1, d3.暗影色, 1)
            left_minus1 = xwork + 1
        Next
        Dim 縦線 As Integer
        ' Places a surface-colored point on each dark column line at every hour step. The y value
        ' here does not add the top margin.
        For 行 As Integer = 1 To 24
            left_minus1 = 0
            縦線 = 行 * CInt(m週間ビュー高さ / 24) - 1
            For 列 As Integer = 1 To 7
                Dim xwork As Integer = left_minus1 + CInt(m週間ビュー幅 / 7) - 1
                If 列 = 1 Then
                    xwork = xwork + left
                End If
                fc.gグラフィック関係.draw点(g, xwork, 縦線, d3.表面色)
                left_minus1 = xwork + 1
            Next
        Next

        '-------------------
        Dim x時間X As Integer = 15
        Dim 縦座標 As Integer
        Const str時間行開始Y座標 As Integer = mst時間幅
        ' Side 1 puts labels at x = 15 left of the grid, and side 2 puts them the same distance
        ' right of the grid's right edge.
        For Side As Integer = 1 To 2
            Dim x時間X開始 As Integer
            Dim left_minus1_inc_デバイス幅 As Integer
            If Side = 1 Then
                x時間X開始 = x時間X
                left_minus1_inc_デバイス幅 = left
            Else
                x時間X開始 = x時間X + left + m週間ビュー幅
                left_minus1_inc_デバイス幅 = left + m週間ビュー幅
            End If

            ' Rows 0 to 24 are visited so that the closing 24:00 label is drawn. Only even hours
            ' get a label. The label is formatted from a fixed date plus 行 hours, so only the time
            ' part matters.
            For 行 As Integer = 0 To 24
                If 行 Mod 2 = 0 Then
                    Dim str As String
                    str = fc.d日付関係.時間HM(DateAdd(DateInterval.Hour, 行, DateJp.CDate("2099/12/31 00:00")), False)

                    縦座標 = str時間行開始Y座標 + (行) * m行の高さ
                    fc.gグラフィック関係.draw文字列(g, x時間X開始, 縦座標 - 6, str)
                End If
                If 行 <> 24 Then
                    Dim dt As Color = Color.Yellow
                    ' The color bar beside each hour is blue for 0–6 and 22–24, light green for
                    ' 6–8 and 18–22, and yellow for 8–18.
                    If (行 >= 0 And 行 < 6) OrElse (行 >= 22 And 行 < 24) Then
                        dt = Color.Blue
                    ElseIf (行 >= 6 And 行 < 8) OrElse (行 >= 18 And 行 < 22) Then
                        dt = Color.FromArgb(&H80, &HFF, &H80)
                    End If
                    fc.gグラフィック関係.draw直線(g, left_minus1_inc_デバイス幅 - 1, str時間行開始Y座標 + (行) * m行の高さ, left_minus1_inc_デバイス幅 - 1, str時間行開始Y座標 + (行) * m行の高さ + m行の高さ - 1, dt, 1)
                End If
            Next
        Next
        '-------------------
        If Me.Items Is Nothing Then Exit Sub

        Dim font As Font = New Font("ＭＳ ゴシック", 9, FontStyle.Regular)

        For i As Integer = 0 To Me.Items.Count - 1
            Dim j As Integer = i
            Dim 高さY軸座標 As Integer = 0
            Dim widht As Integer = mスケジュールの表示幅
            Dim heightスケジュールの高さ As Integer = 0

            If j >= Me.Items.Count Then Continue For
            Dim 開始X座標 As Integer = left
            ' Records whose date is not in the displayed week are skipped.
            If calc日付To座標(Me.Items(j).記録日時, Me.Items(j)._記録終了時間, 開始X座標, 高さY軸座標, heightスケジュールの高さ) = False Then Continue For
            ' When both urine and stool amounts are filled in, the block is split into a left half
            ' in the urine color and a right half in the stool color. Otherwise the whole column
            ' width uses the record's _色.
            If Me.Items(j).排尿量 <> "" And Me.Items(j).排便量 <> "" Then
                d3.表面色 = Global.FirstCareV5.mBrivariaModule.m排尿Color
                d3.暗影色 = Color.Gray
                d3.明影色 = Color.White
                ' With a width of 100, the left half spans 開始X to 開始X+49 and the right half starts
                ' at 開始X+50.
                fc.gグラフィック関係.draw3Dボタン(g, 開始X座標, 高さY軸座標 + top, 開始X座標 + CInt(widht / 2) - 1, 高さY軸座標 + top + heightスケジュールの高さ, d3)
                開始X座標 = 開始X座標 + CInt(widht / 2)
                d3.表面色 = Global.FirstCareV5.mBrivariaModule.m排便Color
                d3.暗影色 = Color.Gray
                d3.明影色 = Color.White
                fc.gグラフィック関係.draw3Dボタン(g, 開始X座標, 高さY軸座標 + top, 開始X座標 + CInt(widht / 2) - 2, 高さY軸座標 + top + heightスケジュールの高さ, d3)
            Else
                Dim 表示Color As Color = Me.Items(j)._色

                d3 = New g3D_Data()
                d3.文字フォント = font
                d3.表面色 = 表示Color
                d3.暗影色 = Color.Gray
                d3.明影色 = Color.White
                d3.文字表示位置 = FCLib.en.表示位置.左上
                d3.文字色 = Color.Black
                fc.gグラフィック関係.draw3Dボタン(g, 開始X座標, 高さY軸座標 + top, 開始X座標 + widht - 1, 高さY軸座標 + top + heightスケジュールの高さ, d3)
            End If
            ' The outline shrinks one pixel in width and height (height at least 1) to sit inside
            ' the block. For a split block, 開始X座標 is moved back so the outline covers both halves.
            If Me.Items(j).Equals(mSelectedスケジュール) Then
                heightスケジュールの高さ = Math.Max(1, heightスケジュールの高さ - 1)
                If Me.Items(j).排尿量 <> "" And Me.Items(j).排便量 <> "" Then 開始X座標 -= CInt(widht / 2)
                widht -= 1
                fc.gグラフィック関係.draw四角形(g, 開始X座標, 高さY軸座標 + top, 開始X座標 + widht, 高さY軸座標 + top + heightスケジュールの高さ, Color.Blue, 1)
            End If

        Next
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Returns False when the start date is not one of the seven displayed days. Dates are compared
    ''' as formatted year-month-day strings, so the time of day does not affect the match. Block
    ''' height is always a third of a row, whatever i終了時間 holds.
    ''' </summary>
    Private Function calc日付To座標(i開始時間 As Date, i終了時間 As Date, ByRef oLeft As Integer, ByRef oTop As Integer, ByRef oHeight As Integer) As Boolean

        oLeft = 60 'スケジュールのX座標開始点
        Dim b As Boolean = False

        ' The loop does not exit early, but the seven dates are distinct, so at most one column
        ' matches.
        For i As Integer = 1 To 7
            If fc.d日付関係.西暦YMD(週間日付リスト(i)) = fc.d日付関係.西暦YMD(i開始時間) Then
                oLeft = oLeft + mスケジュールの表示幅 * (i - 1)
                b = True
            End If
        Next

        If b = False Then Return False

        ' Converts minutes since midnight into pixels below the grid top, e.g. 14:30 is 870
        ' minutes, and with 20-pixel rows that gives 290. Callers add the 10-pixel top margin
        ' themselves.
        oTop = DateDiff(DateInterval.Minute, DateJp.CDate(fc.d日付関係.西暦YMD(i開始時間)), i開始時間)
        oTop = CInt(oTop * m行の高さ / 60)
        oHeight = CInt(m行の高さ / 3)
        Return True
    End Function


    Dim mスケジュールの表示幅 As Integer

    Private Sub PictureBox1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDoubleClick
        ' Clicks outside the grid area are ignored.
        If e.X > m週間ビュー幅 + 60 Then Exit Sub
        If e.X < 60 Then Exit Sub

        If e.Y > m週間ビュー高さ + 10 Then Exit Sub
        If e.Y < 10 Then Exit Sub

        Dim mDoubleClickArg = New cV4_日常業務_排泄管理_利用者.c排泄_Data()
        If find(e.X, e.Y) IsNot Nothing Then
            RaiseEvent _My排泄管理DoubleClick(Me, find(e.X, e.Y))
            Exit Sub
        End If

        ' Converts the click into an hour index, e.g. y = 300 with 20-pixel rows gives 14.5, which
        ' becomes 14 after Floor.
        Dim GetY座標 As Double = (e.Y - 10) / Me.m行の高さ

        Dim i週番号 As Integer = 1
        ' A pixel on a column border matches the left column first, because of <= and Exit For. If
        ' no column matches, day 1 is used.
        For i = 0 To 7 - 1
            If e.X >= 60 + i * mスケジュールの表示幅 AndAlso e.X <= 60 + i * mスケジュールの表示幅 + mスケジュールの表示幅 Then
                i週番号 = i + 1
                Exit For
            End If
        Next i

        Dim i新規登録日時 As Date = 週間日付リスト(i週番号)
        Dim str時間 As Integer = Math.Floor(GetY座標)
        ' The bounds allow y slightly past the last row, which could give 24, so the hour is
        ' capped at 23.
        If str時間 >= 24 Then str時間 = 23
        ' The new start time is built as a date string plus the hour and ":00" on the hour, then
        ' parsed with DateJp.CDate.
        Dim d開始 As Date = DateJp.CDate(fc.d日付関係.和暦YMD(i新規登録日時, False) & " " & str時間 & ":00")
        mDoubleClickArg.記録日時 = d開始
        mDoubleClickArg.Isダブルクリック新規 = True

        RaiseEvent _My排泄管理DoubleClick(Me, mDoubleClickArg)

    End Sub

    ''' <summary>
    ''' Returns the first record in list order whose block contains the point, or Nothing. The hit
    ''' area is the full column width even for split blocks, and its height is a third of a row,
    ''' matching calc日付To座標.
    ''' </summary>
    Private Function find(x As Integer, y As Integer) As cV4_日常業務_排泄管理_利用者.c排泄_Data
        Dim TopSuual As Integer
        TopSuual = 0

        Dim 高さY軸座標 As Integer
        Dim 開始X座標 As Integer
        Dim heightスケジュールの高さ As Integer

        For j2 As Integer = 0 To Me.Items.Count - 1
            Dim j As Integer = j2
            If j >= Me.Items.Count Then Continue For

            If Me.calc日付To座標(Me.Items(j2).記録日時, Me.Items(j2)._記録終了時間, 開始X座標, 高さY軸座標, heightスケジュールの高さ) = False Then Continue For

            高さY軸座標 = 高さY軸座標 + 10
            If 開始X座標 <= x AndAlso x <= 開始X座標 + mスケジュールの表示幅 AndAlso 高さY軸座標 <= y AndAlso y <= 高さY軸座標 + CInt(m行の高さ / 3) Then
                Return Me.Items(j2)
            End If
        Next
        Return Nothing
    End Function

End Class
