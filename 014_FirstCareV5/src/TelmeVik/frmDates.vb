' Paints DataGridView date cells as month/day text followed by a bracketed weekday, and provides a
' pop-up calendar form. MyDateCell.Paint clears the cell, then splits it into two rectangles and
' paints the date and the weekday separately, so the weekday alone can take a colour.
' MyDateColumns makes a column build its cells from that class. MyDateForCalendar wraps
' MyCalendar1 and closes on deactivation or on a day click. A click stores the clicked date so
' _My選択日付 can return it and raises _MyCalendarClick. Before each day button is drawn, it marks
' days that have records for the current tab sheet with a grey ○.
Imports FirstCareV5
Imports FCLib

Public Class MyDateCell
    Inherits DataGridViewTextBoxCell

    ''' <summary>
    ''' Reduces the nine content alignments to a horizontal position. Left is value 0, so an
    ''' alignment no case matches, such as NotSet, is handled as Left.
    ''' </summary>
    Private Enum HorizonalAligen
        Left
        Center
        Right
    End Enum


    ''' <summary>
    ''' Only a value that DateJp.TryParse accepts outside edit mode gets a weekday and a colour. Any
    ''' other non-null value is painted as its plain string, and Nothing paints no text.
    ''' </summary>
    Protected Overrides Sub Paint(ByVal graphics As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal cellBounds As System.Drawing.Rectangle, ByVal rowIndex As Integer, ByVal cellState As System.Windows.Forms.DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)

        '下記は文字列としてのみ表示する。
        Dim dt As DateTime

        Dim 文字色 As Color
        Dim S曜日 As String = ""
        Dim S月日 As String = ""

        '隙間を一定にして表示したい。
        'あと隙間は小さめに保ちたい。
        '隙間(スペース)を算出する。
        Dim w曜 As Integer
        Dim w月日 As Integer
        Dim wスぺー総合 As Integer
        Dim wスぺー大 As Integer
        Dim wスぺー小 As Integer


        Dim Align As HorizonalAligen
        Dim orgAlignment As DataGridViewContentAlignment


        If Not value Is Nothing AndAlso DateJp.TryParse(value.ToString(), dt) AndAlso Not Me.IsInEditMode Then
            S曜日 = fc.d日付関係.曜日_カッコつき1文字(dt)

            '2008/06/14 曜日でなく祝日かどうか？今度はソッチを先に判定
            '2008/06/14 （ 「日」 かどうか？の判定も        ）
            '日曜の表記は茶色。土曜は青、平日は黒の文字で表現
            If InStr(S曜日, "日") > 0 OrElse mCashManager.Holiday.IsHoliday(dt) Then
                文字色 = Color.FromArgb(CType(165, Byte), CType(42, Byte), CType(42, Byte)) '色指定をソリッドカラーとする
            ElseIf InStr(S曜日, "土") > 0 Then
                文字色 = Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(255, Byte))
            Else
                文字色 = Color.Black
            End If


            S月日 = fc.d日付関係.和暦MD(dt, False)

        ElseIf Not value Is Nothing Then
            S月日 = value.ToString()
        End If


        ' A selected editable cell gets one normal paint of the date text with no weekday split.
        ' Every other cell is first painted with no value, which draws background and borders
        ' only.
        If (Me.Selected AndAlso Not Me.ReadOnly) Then

            MyBase.Paint(graphics, clipBounds, cellBounds, _
                rowIndex, cellState, S月日, S月日, _
                errorText, cellStyle, advancedBorderStyle, paintParts)
        Else
            '描画を行う
            MyBase.Paint(graphics, clipBounds, cellBounds, _
                rowIndex, cellState, Nothing, Nothing, _
                errorText, cellStyle, advancedBorderStyle, paintParts)

            '2007/03/13 文字の向き設定と処理を追加
            '罫線の位置などとぶつからないように書き換え


            Dim myB As Rectangle = cellBounds
            Dim myC As Rectangle = clipBounds


            ' The vertical part of the original alignment is kept. The Center cases below swap it
            ' to Right or Left per half and build each one from the original.
            orgAlignment = cellStyle.Alignment
            Select Case orgAlignment
                Case DataGridViewContentAlignment.BottomCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.TopCenter
                    Align = HorizonalAligen.Center
                Case DataGridViewContentAlignment.BottomRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.TopRight
                    Align = HorizonalAligen.Right
                Case DataGridViewContentAlignment.BottomLeft, DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.TopLeft
                    Align = HorizonalAligen.Left '左寄せの場合
            End Select

            '幅を取得する
            '　2007/03/25 むしろフォントの幅を取得する。
            '曜日と月日を後から描画する都合上
            w月日 = TextRenderer.MeasureText("00月00日", cellStyle.Font).Width
            Dim w As Integer = w月日

            w曜 = TextRenderer.MeasureText("(曜)", cellStyle.Font).Width


            'スペース算出手順
            'スペース２における横幅からスペース１を引くことで、
            '一定の隙間を室長する。
            'さらに隙間はスペース1～2の間で狭い方とする
            wスぺー小 = TextRenderer.MeasureText(" ", cellStyle.Font).Width

            wスぺー総合 = TextRenderer.MeasureText("  ", cellStyle.Font).Width

            wスぺー大 = wスぺー総合 - wスぺー小

            wスぺー小 = wスぺー小 - wスぺー大

            Dim dTopMargin As Double

            ' Example for centring: cell width 100, w月日 60, w曜 24 gives a margin of (100 - 84) / 2
            ' = 8, so w = 68. The date is right-aligned within [X, X+68) and the weekday starts at
            ' X+68.
            If Align = HorizonalAligen.Center Then
                dTopMargin = (myB.Width - (w月日 + w曜)) / 2
                w = CType(w月日 + dTopMargin, Integer)

                ' Right alignment in the left half pushes the date against the split point, so the
                ' pair reads as one centred block.
                If orgAlignment = DataGridViewContentAlignment.BottomCenter Then
                    cellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                ElseIf orgAlignment = DataGridViewContentAlignment.MiddleCenter Then
                    cellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ElseIf orgAlignment = DataGridViewContentAlignment.TopCenter Then
                    cellStyle.Alignment = DataGridViewContentAlignment.TopRight
                End If

            ElseIf Align = HorizonalAligen.Right Then
                ' Example for right alignment: width 100 with 60 + 24 gives a margin of 16, so the
                ' date occupies [X, X+76) and the weekday fills the remainder.
                dTopMargin = myB.Width - (w月日 + w曜)

                w = CType(w月日 + dTopMargin, Integer)
            ElseIf Align = HorizonalAligen.Left Then
                '左寄せの場合
                w += wスぺー小
            End If


            ' The first rectangle holds the date. Bounds and clip share the width w, and the
            ' bounds keep the cell's own origin.
            myB.Width = w
            myC.Width = w


            myB.Location = New Point(cellBounds.X, cellBounds.Y)


            ' Only foreground is painted so this pass does not erase the background and borders
            ' drawn by the text-less paint.
            paintParts = DataGridViewPaintParts.ContentForeground
            '念のため別形式にて描画する事にした。
            MyBase.Paint(graphics, _
                myC, myB, rowIndex, cellState, _
                S月日, S月日, _
                errorText, cellStyle, advancedBorderStyle, paintParts)

            ' Set after the date is drawn, so the colour applies to the weekday only.
            cellStyle.ForeColor = 文字色

            ' The second rectangle is whatever width of the cell remains to the right of w. Each
            ' branch below moves its left edge.
            myB.Width = cellBounds.Width - w
            myC.Width = clipBounds.Width - w

            If Align = HorizonalAligen.Left Then
                myB.Location = New Point(cellBounds.X + w月日, cellBounds.Y)

            ElseIf Align = HorizonalAligen.Center Then
                myB.Location = New Point(cellBounds.X + w, cellBounds.Y)
                cellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                If orgAlignment = DataGridViewContentAlignment.BottomCenter Then
                    cellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
                ElseIf orgAlignment = DataGridViewContentAlignment.MiddleCenter Then
                    cellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ElseIf orgAlignment = DataGridViewContentAlignment.TopCenter Then
                    cellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                End If

            ElseIf Align = HorizonalAligen.Right Then
                ' Starts the weekday box wスぺー小 to the left and widens it by the same amount. This
                ' takes away the padding TextRenderer would otherwise put between date and
                ' weekday.
                myB.Location = New Point(cellBounds.X + w - wスぺー小, cellBounds.Y)
                myB.Width += wスぺー小
            End If


            paintParts = DataGridViewPaintParts.ContentForeground
            '念のため別形式にて描画する事にした。
            MyBase.Paint(graphics, _
                    myC, myB, rowIndex, cellState, _
                        S曜日, S曜日, _
                        errorText, cellStyle, advancedBorderStyle, paintParts)

        End If

    End Sub

End Class

Public Class MyDateColumns
    Inherits DataGridViewTextBoxColumn

    Public Sub New()
        ' Every new cell in this column is cloned from this template, so the whole column paints
        ' through MyDateCell.Paint.
        Me.CellTemplate = New MyDateCell
    End Sub

End Class

Public NotInheritable Class MyDateForCalendar

    ''' <summary>
    ''' Reads the calendar's year-month. MyCalendar1_MyClick overwrites it with the clicked date, so
    ''' after a click this returns that full date.
    ''' </summary>
    Public ReadOnly Property _My選択日付() As Date
        Get
            Return Me.MyCalendar1._Myデフォルト年月
        End Get
    End Property

    Private Sub MyDateForCalendar_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Debug.Print("Form_Activated")
    End Sub

    Private Sub MyDateForCalendar_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Debug.Print("MyDateForCalendar Form De Activate")
        ' Closing when focus moves to another window makes the form act as a drop-down that
        ' disappears when the user clicks elsewhere.
        Me.Close()
    End Sub

    Private Sub MyDateForCalendar_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Debug.Print("MyDateForCalendar Form Leave")
    End Sub

    Private Sub MyDateForCalendar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not mAdo.isNullDate(PropRes.日付ダイアログ_選択した日付) Then
        End If

        Me.TopMost = True

    End Sub

    Private Sub MyCalendar1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MyDateForCalendar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        Debug.Print("Form_LostFocus")
    End Sub
    Private Sub MyDateForCalendar_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseCaptureChanged
        Debug.Print("MouseCapture Changed!")
    End Sub

    Public Event _MyCalendarClick(ByVal sender As MyCalendar, ByVal clickDate As Date)

    Private Sub MyCalendar1_MyClick(ByVal sender As MyCalendar, ByVal clickDate As Date, ByVal dayList() As Boolean) Handles MyCalendar1._MyClick
        ' DialogResult is set before Close so a ShowDialog caller receives OK. The clicked date is
        ' then stored and the event raised, and both remain reachable after the form closes.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

        Me.MyCalendar1._Myデフォルト年月 = clickDate

        RaiseEvent _MyCalendarClick(sender, clickDate)

    End Sub

    Private Sub MyCalendar1_MyClose(ByVal sender As MyButton) Handles MyCalendar1.MyClose
        Me.Close()
    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Public Sub New(ByVal defaultDate As Date, ByVal is始めから日付を選択する As Boolean)
        InitializeComponent()
        Me.MyCalendar1._Myデフォルト年月 = defaultDate
        ' The day number from 日付D_Int marks the day as chosen. Setting it to 0 opens the calendar
        ' at the month with no day selected.
        Me.MyCalendar1._Myデフォルト日付 = fc.d日付関係.日付D_Int(defaultDate)
        If Not is始めから日付を選択する Then
            Me.MyCalendar1._Myデフォルト日付 = 0
        End If
    End Sub

    Private Sub クライアントForm_カレンダー年月Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyCalendar1._My翌月ボタン_Click, MyCalendar1._My前月ボタン_Click, MyCalendar1._My翌年ボタン_Click, MyCalendar1._My前年ボタン_Click
        ' Only the 業務日誌 tab sheet redraws after month or year navigation, so its ○ marks are
        ' recomputed for the new month.
        If Run.MinorNo = en.タブシート_番号.日常業務_業務日誌 Then
            MyCalendar1.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' Runs before each day button is drawn, on the listed tab sheets only. It overwrites the first
    ''' drawing item with a ○ mark, or with empty text when the day has no record.
    ''' </summary>
    Private Sub クライアントForm_カレンダーpaint直前のリスト(ByVal sender As MyButton, ByVal status As FCLib.en.ボタン_表示状態, ByRef g3dList As Collection) Handles MyCalendar1._MyPaint直前のリスト
        Select Case Run.MinorNo
            Case en.タブシート_番号.日常業務_業務日誌, _
                 en.タブシート_番号.日常業務_提供_業務日誌, _
                 en.タブシート_番号.日常業務_報告や連絡管理, _
                 en.タブシート_番号.日常業務_提供_報告や連絡管理, _
                 en.タブシート_番号.フロント業務_報告連絡, _
                 en.タブシート_番号.フロント業務_業務日誌

                Dim d色 As Color = Color.Black
                Dim S文字列 As String = ""
                Dim gd As g3D_Data = g3dList.Item(1)

                ' The button's position comes from the digits after "MyButton" in its name, and
                ' its day number from its caption. For example, "MyButton3" captioned "30" gives 3
                ' and 30.
                Dim 位置 As Integer = fc.ToInt(Mid(sender.Name, Len("MyButton") + 1), False)
                Dim number As Integer = fc.ToInt(sender._My文字列, False)
                ' The first seven positions with a day of 8 or more belong to the previous month,
                ' and positions above 28 with a day of 14 or less belong to the next month. These
                ' buttons keep their drawing list unchanged.
                If (位置 <= 7) AndAlso (8 <= number) Then Exit Sub '一番上の行と一番下の行については表示しない。
                If (28 < 位置) AndAlso (number <= 14) Then Exit Sub
                Dim 月初日 As Date = fc.d日付関係.月初(MyCalendar1._Myデフォルト年月)
                ' The day number is combined with the year and month of the first day of the
                ' displayed month, giving the date that the records are compared against.
                Dim d判定対象 As Date = DateSerial(Year(月初日), Month(月初日), number)

                Select Case Run.MinorNo
                    Case en.タブシート_番号.日常業務_報告や連絡管理, _
                         en.タブシート_番号.日常業務_提供_報告や連絡管理, _
                         en.タブシート_番号.フロント業務_報告連絡
                        For Each r As c記録系_基本 In cデータ_記録系クラス_基本.Share詳細行リスト
                            If r.年月日 = d判定対象 Then
                                S文字列 = "○"
                                d色 = Color.FromArgb(CType(128, Byte), CType(128, Byte), CType(128, Byte))
                                Exit For
                            End If
                        Next

                    Case en.タブシート_番号.日常業務_業務日誌, _
                         en.タブシート_番号.日常業務_提供_業務日誌, _
                         en.タブシート_番号.フロント業務_業務日誌
                        For Each t As cデータ_日常業務_日誌_基本 In c日常業務_業務日誌.共有_日誌LoadData
                            ' The journal lookup is skipped entirely when this form's Tag contains
                            ' "作成年月日", so no ○ appears in that mode.
                            If (t.年月日 = d判定対象) AndAlso (Not Convert.ToString(Me.Tag).Contains("作成年月日")) Then
                                S文字列 = "○"
                                d色 = Color.FromArgb(CType(128, Byte), CType(128, Byte), CType(128, Byte))
                                Exit For
                            End If
                        Next
                End Select
                gd.文字列 = S文字列
                gd.文字色 = d色
                ' White text is used on the focused button, overriding the grey or black chosen
                ' above.
                If status = FCLib.en.ボタン_表示状態.フォーカス中 Then
                    gd.文字色 = Color.White
                End If
                gd.文字表示位置 = FCLib.en.表示位置.左上
                gd.文字表示X座標 = 0
                gd.文字表示Topマージン = 1
                gd.文字フォント = fc.gグラフィック関係.drawフォント作成("ＭＳ ゴシック", 16, False)
                ' Read before Clear. The list is rebuilt with gd at index 1 and the object that
                ' was at index 1 at index 2.
                Dim ob As Object = g3dList.Item(1)
                g3dList.Clear()
                g3dList.Add(gd)
                g3dList.Add(ob)
        End Select
    End Sub

End Class
