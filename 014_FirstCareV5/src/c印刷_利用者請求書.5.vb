' Lays out cells for a user invoice printout. The first method draws a day-by-day service calendar
' for the billing month, and the second draws a fixed two-row question block about medical
' services in the care plan. Both methods add c印刷_Cell objects to the shared pdList. Each new cell
' is placed by copying a neighbour to the right, below or in the same spot. A ByRef cell hands
' back the position where the next section should start.
Imports FCLib
Imports FCLib.fc

Partial Public Class c印刷_利用者請求書

    ''' <summary>
    ''' Draws the calendar only when the ini print option is on. When it is off, the reference cell
    ''' just takes Left = iLeft and keeps its Top.
    ''' </summary>
    Private Sub m_printサービス提供日カレンダー(ByVal pdList As List(Of c印刷_Cell), ByVal seikyusyoData As cデータ_請求_利用者請求書, ByVal iLeft As Integer, ByRef ioTop参照Cell As c印刷_Cell, ByVal printWidth As Integer)
        Dim cci = seikyusyoData
        Dim basecell As c印刷_Cell = Nothing
        Dim 保存Cell = New c印刷_Cell
        保存Cell.Left = iLeft : 保存Cell.Top = ioTop参照Cell.Top
        Dim cell上上 As c印刷_Cell = Nothing
        Dim cell上 As c印刷_Cell
        Dim cell日付 As c印刷_Cell
        Dim cell曜日 As c印刷_Cell
        Dim cell本体 As c印刷_Cell
        Dim cell保険 As c印刷_Cell
        Dim cell保険外 As c印刷_Cell
        Dim countEasyPeriodHeight = 0
        If PropIni.PrintOption利用者請求書_ご利用日カレンダーを印刷する Then
            Dim color黒 = Color.Black
            Dim color土 = Color.Blue
            Dim color日 = Color.FromArgb(192, 0, 0)
            Dim color灰色網掛け = Color.FromArgb(230, 230, 230)
            ' Sunday and Saturday colours are reset to black, so weekends and holidays differ only
            ' by the grey shading and the overlaid ○.
            color日 = color黒 : color土 = color黒
            Dim col幅_項目名 = 100
            Dim row高さ_項目名 = 54
            ' Splits the width evenly over 31 columns whatever the month length. For example,
            ' printWidth 2000 and iLeft 100 give Fix(1900 / 31) = 61.
            Dim col幅_日付 As Integer = Fix((printWidth - iLeft) / 31)
            basecell = New c印刷_Cell(pdList)
            Dim diMax日 = d日付関係.日付D_Int(d日付関係.月末(seikyusyoData.請求対象年月))
            Dim show保険外セル As Boolean = PropIni.PrintOption利用者請求書_保険外のご利用日を印刷する
            Dim hasサービス日, has医療サービス, hasカレンダー印刷対象保険外サービス As Boolean
            ' Scans every day of the month first, so the legend names only the mark kinds that
            ' actually occur.
            Dim dis = Enumerable.Range(1, diMax日)
            hasサービス日 = dis.Any(Function(di) cci.f_Getサービス利用日(di, cデータ_請求_利用者請求書.en印刷マーク_サービス種類別.居宅サービスのみ, True, True))
            has医療サービス = dis.Any(Function(di) cci.f_Getサービス利用日(di, cデータ_請求_利用者請求書.en印刷マーク_サービス種類別.医療訪問看護のみ, True, True))
            hasカレンダー印刷対象保険外サービス = dis.Any(Function(di) cci.Hasカレンダー印刷対象保険外サービス(di))
            With basecell
                .FontSet(11, "ＭＳ ゴシック")
                .NoFrame = True : .Left = iLeft : .Top = ioTop参照Cell.Top + 70 : .Height = row高さ_項目名
                .Width = printWidth - .Left
                .Text1 = "■ご利用日"
                ' The legend sits on the heading line, 250 to the right and 4 lower, in a smaller
                ' font.
                Dim cell凡例 As c印刷_Cell = basecell.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
                With cell凡例
                    .FontSet(8, "ＭＳ ゴシック")
                    .Top += 4
                    .Left += 250
                    Dim l As New List(Of String)
                    If hasサービス日 Then l.Add("□(居宅サービス)")
                    If has医療サービス Then l.Add("☆(医療訪問看護サービス)")
                    If show保険外セル Then
                        If hasカレンダー印刷対象保険外サービス Then
                            l.Add("○(保険外サービス)")
                        End If
                    End If


                    If l.Any Then
                        .Text1 = "ご利用日は"
                        ' With one entry only its first character, the mark itself, is shown, e.g.
                        ' "ご利用日は□で記されます。". With several entries the full descriptions are joined
                        ' with "、".
                        If l.Count = 1 Then
                            .Text1 &= Mid(l.Single, 1, 1)
                        Else
                            .Text1 &= String.Join("、", l.ToArray)
                        End If
                        .Text1 &= "で記されます。"
                    Else
                        ' No marks in the month leaves the legend blank.
                        .Text1 = ""
                    End If
                End With
            End With
            Dim col幅_保険外 As Integer = 0
            ' Adds a 100-wide label column (日付/曜日/保険/保険外) on the left and narrows the day columns
            ' to fit. With the numbers above, Fix(1800 / 31) = 58.
            If show保険外セル Then
                col幅_保険外 = 100
                col幅_日付 = Fix((printWidth - iLeft - col幅_保険外) / 31)
                cell上 = basecell.CellCopy(pdList, en.印刷セル_コピー方向.右)
                With cell上
                    .NoFrame = False
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FrameBold = 4
                    .Left = iLeft : .Top += 50 : .Width = col幅_保険外
                    .Height = 35
                    .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                    .Text1 = "日付"
                End With
                cell曜日 = cell上.CellCopy(pdList, en.印刷セル_コピー方向.下)
                With cell曜日
                    .Text1 = "曜日"
                End With
                cell保険 = cell曜日.CellCopy(pdList, en.印刷セル_コピー方向.下)
                With cell保険
                    .Height += 4
                    .Text1 = "保険"
                End With
                cell保険外 = cell保険.CellCopy(pdList, en.印刷セル_コピー方向.下)
                With cell保険外
                    .Text1 = "保険外"
                End With
            End If
            For di As Integer = 1 To diMax日
                ' Each day column starts right of the previous day's top cell. On day 1 basecell
                ' is still the heading, so Left and Top are reset to start below it after any
                ' label column.
                basecell = basecell.CellCopy(pdList, en.印刷セル_コピー方向.右)
                With basecell
                    .NoFrame = False
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FrameBold = 4
                    If di = 1 Then
                        .Left = iLeft + col幅_保険外 : .Top += 50
                    End If
                    .Width = col幅_日付
                    .Height = 35
                    .BackColor = Color.White : .FontColor = Color.Black
                End With

                Dim day As Date = d日付関係.西暦YM_Int2Date日指定(d日付関係.西暦YM_Int(seikyusyoData.請求対象年月), di)
                Dim youbi As String = d日付関係.曜日_カッコつき1文字(day)
                Dim is休日 As Boolean = mCashManager.Holiday.IsHoliday(day)
                ' The day number is drawn in a copy at the same position as the framed day cell.
                cell上上 = basecell.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
                With cell上上
                    .Text1 = di
                    .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                    .BackColor = Color.White : .FontColor = color黒
                    If mCashManager.Holiday.IsHoliday(day) Then
                        .BackColor = color灰色網掛け
                        .FontColor = color日
                    Else
                        If 0 < InStr(youbi, "日") Then
                            .BackColor = color灰色網掛け
                            .FontColor = color日
                        ElseIf 0 < InStr(youbi, "土") Then
                            .BackColor = color灰色網掛け
                            .FontColor = color土
                        End If
                    End If
                End With
                ' Holidays, Saturdays and Sundays also get a borderless grey ○ laid over the day
                ' number, nudged 4 right and 2 down.
                If is休日 OrElse "土" = Mid(youbi, 2, 1) OrElse "日" = Mid(youbi, 2, 1) Then
                    basecell = New c印刷_Cell(pdList, False, cell上上.Left, cell上上.Top, cell上上.Width, cell上上.Height, Color.White)
                    With basecell
                        .Left += 4 : .Top += 2
                        .FontSet(10, "ＭＳ ゴシック")
                        .NoFrame = True
                        .FontColor = Color.Gray
                        .Text1 = "○"
                    End With
                End If
                ' Resets basecell to the top cell, so the next day is copied to the right of this
                ' one rather than right of the overlay.
                basecell = cell上上
                cell日付 = cell上上.CellCopy(pdList, en.印刷セル_コピー方向.下)
                With cell日付
                    ' The weekday text is bracketed, so character 2 is the day name itself, e.g.
                    ' "(土)" gives "土".
                    .Text1 = Mid(youbi, 2, 1)
                End With
                cell本体 = cell日付.CellCopy(pdList, en.印刷セル_コピー方向.下)
                With cell本体
                    .FontSet(10, "ＭＳ ゴシック")
                    .Height += 4
                    If cci.f_Getサービス利用日(di, cデータ_請求_利用者請求書.en印刷マーク_サービス種類別.居宅サービスのみ, True, True) Then .Text1 = "□"
                    If cci.f_Getサービス利用日(di, cデータ_請求_利用者請求書.en印刷マーク_サービス種類別.医療訪問看護のみ, True, True) Then
                        ' The ☆ for medical home nursing goes in its own cell at the same position
                        ' as the body cell, leaving cell本体's own text as set by the □ check.
                        cell保険 = cell本体.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
                        cell保険.Text1 = "☆"
                    End If
                End With
                If show保険外セル Then
                    ' The out-of-insurance row is one more cell below, and gets ○ on days that
                    ' have calendar-printable out-of-insurance service.
                    cell本体 = cell本体.CellCopy(pdList, en.印刷セル_コピー方向.下)
                    With cell本体
                        If cci.Hasカレンダー印刷対象保険外サービス(di) Then
                            .Text1 = "○"
                        End If
                    End With
                End If
                保存Cell = cell本体
                ' Measured once, from the first column: from 70 below the original top down to the
                ' bottom of that column.
                If 0 = countEasyPeriodHeight Then
                    countEasyPeriodHeight = cell本体.Top + cell本体.Height - 70 - ioTop参照Cell.Top
                End If
            Next

        End If


        ' The returned reference is a copy at the position of the last column's lowest cell.
        ioTop参照Cell = 保存Cell.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
        ioTop参照Cell.BackColor = Color.White
        ' Removes that copy, the last entry in pdList, so the reference cell is not printed but
        ' only marks where the next section goes.
        pdList.RemoveAt(pdList.Count - 1)


    End Sub
    ''' <summary>
    ''' The small size cuts the font from 10 to 8 and the row height from 70 to 45.
    ''' </summary>
    Private Sub m_print医療系サービスが位置づけられている_文言(ByVal pdList As List(Of c印刷_Cell), ByRef io印刷基準Cell As c印刷_Cell, ByVal printWidth As Integer, ByVal isサイズ小 As Boolean)
        Dim basecell = io印刷基準Cell
        Dim font_size = 10 : Dim cell高 = 70
        If isサイズ小 Then
            font_size -= 2
            cell高 = 45
        End If
        Dim cellLF As c印刷_Cell

        ' The block starts 40 below the incoming reference cell, as a framed question cell 1090
        ' wide.
        basecell = io印刷基準Cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With basecell
            .Fontsize = font_size : .NoFrame = False : .FrameBold = 4
            .Text1 = "居宅サービス計画に医療系サービスが位置付けられているか？"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Width = 1090 : .Height = cell高
            .Top += 40
        End With
        ' Keeps the left cell of the first row, so the second row can be copied straight below it.
        cellLF = basecell
        basecell = basecell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With basecell
            .Text1 = "はい　・　いいえ"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            ' Right-hand cells stretch from their Left to printWidth, so both rows end at the same
            ' edge.
            .Width = printWidth - .Left
        End With

        basecell = cellLF.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With basecell
            .Text1 = "サービスの種類"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Width = 310 : .Height = cell高
        End With
        basecell = basecell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With basecell
            .Text1 = "訪問介護（生活援助中心を除く）・訪問入浴・通所介護・短期入所生活介護"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Width = printWidth - .Left
        End With

        ' Hands back a borderless, zero-height cell 10 below the last row as the start point for
        ' the next section.
        io印刷基準Cell = basecell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With io印刷基準Cell
            .BackColor = Color.White
            .NoFrame = True
            .Top += 10 : .Height = 0
        End With

    End Sub

End Class
