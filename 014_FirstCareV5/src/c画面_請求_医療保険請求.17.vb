' Builds the print cells for the 様式第四 medical-insurance claim form: a monthly visit-day calendar
' in two layouts, a 20-unit grid sheet, and the enums and print-option flags used by the form.
' Every drawing method works on a single working c印刷_Cell. It sets the cell's properties, then
' calls CellCopy with the target list to get the next working cell, and later steps rely on that
' copy keeping the previous position and font so only the differences need setting. The calendar
' methods read 出力対象年月 and the per-day mark arrays from cデータ_医療_保険請求. クライアントForm.chk訪問日 decides
' whether 特別複数回 and 緊急訪問 marks take part.
Imports FCLib

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本

    ' 様式第四は複数ページ印刷の可能性がある
    ' 表示ページ数は，表示時にしるので，仮レポートにてカウントを行っておく
    Private Class 印刷_様式第四_ページ数管理
        ''' <summary>
        ''' Set together by the constructor; a page number is kept paired with the section report it
        ''' was counted on.
        ''' </summary>
        Public ページ As Integer
        Public レポート As GrapeCity.ActiveReports.SectionReport
        Public Sub New(argページ As Integer, argレポート As GrapeCity.ActiveReports.SectionReport)
            ページ = argページ
            レポート = argレポート
        End Sub
    End Class

    ''' <summary>
    ''' Draws the standard 訪問日 block: a framed box, a heading, then a 6×7 calendar in which every
    ''' day's marks are overlaid on the day number at the same position.
    ''' </summary>
    Public Sub Print様式第四_Body２_訪問日(iData As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))

        Dim dts() As String
        Dim liIndex開始, li日数 As Integer
        Dim pc As c印刷_Cell, i, col As Integer
        Dim iCol幅 As Integer
        Dim iRow幅 As Integer
        Dim sKey As String = "ＭＳ 明朝"
        Dim dS As Integer = 14

        ' The first cell is added to pdList directly; every later cell reaches pdList through
        ' CellCopy.
        pc = New c印刷_Cell() : pdList.Add(pc)
        With pc
            .FrameBold = 2
            .top = 1590 : .width = 760 : .left = 940 : .height = 270
            .BackColor = Color.White : .NoFrame = False
        End With
        pc = pc.CellCopy(pc, pdList)

        ' The heading reuses the copied frame cell, moved 40 down and shrunk to 30 high, with its
        ' frame turned off.
        With pc
            .top = 1630 : .width = 760 : .left = 940 : .height = 30
            .FontSet(F_FSM, "ＭＳ ゴシック")
            .Text1 = "訪問日"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左位置
            .BackColor = Color.White : .NoFrame = True
        End With
        pc = pc.CellCopy(pc, pdList)

        ' Slots 1 to 42 are six weeks of seven days; slot 0 is never read.
        ReDim dts(42) '３０日分は必要
        Dim week As Integer
        ' week is the slot that receives day 1, and the slots before it stay blank. For example,
        ' with week 3, slots 1–2 are empty, day 1 goes in slot 3, and a 31-day month ends in slot
        ' 33.
        week = fc.d日付関係.曜日_Index(fc.d日付関係.月初(iData.出力対象年月), True)
        ' The day-of-month of the last day gives the number of days to lay out.
        li日数 = fc.d日付関係.日付D_Int(fc.d日付関係.月末(iData.出力対象年月))
        For i = 1 To week - 1
            dts(i) = ""
        Next
        liIndex開始 = 1
        For i = week To week + li日数 - 1
            dts(i) = CStr(liIndex開始)
            liIndex開始 += 1
        Next
        For i = week + 1 + li日数 To 42
            dts(i) = ""
        Next

        '行・列のカーソル位置
        Dim c As Integer = 1640
        ' r is the left edge of the first column and c is the top of the current row.
        Dim r As Integer = 1020
        iCol幅 = 90
        iRow幅 = 35
        Dim col_c As Integer = 1
        For row_r As Integer = 1 To 6
            For col = 1 To 7
                If col = 1 Then
                    ' Each row starts one column width left of r, so the +iCol幅 below puts column
                    ' 1 at 1020, column 2 at 1110, and column 7 at 1560.
                    pc.width = iCol幅 : pc.left = r - iCol幅
                End If
                With pc
                    .Text1 = dts(col_c)
                    .left = .left + iCol幅 : .top = c : .height = iRow幅
                    .FontSet(F_FSss, "ＭＳ ゴシック")
                    .FontColor = Color.Black
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央位置
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上位置
                    .NoFrame = True
                End With
                pc = pc.CellCopy(pc, pdList)

                ' Only slots holding a day number get marks, because CInt of the slot text is the
                ' index into the mark arrays.
                If "" <> dts(col_c) Then
                    ' When a 特別複数回 mark applies, it replaces the 実施日/２回/３回 marks for that day.
                    If クライアントForm.chk訪問日.Checked AndAlso "" <> iData.訪問日_特別複数回(CInt(dts(col_c))) Then
                        With pc
                            .Text1 = iData.訪問日_特別複数回(CInt(dts(col_c)))
                            .FontSet(dS, sKey, False, False)
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央位置
                            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上位置
                            .BackColor = Color.Empty
                            ' The mark is printed in light gray, and the black day number is
                            ' printed over it from the following copy.
                            .FontColor = Color.FromArgb(220, 220, 220)
                        End With
                        pc = pc.CellCopy(pc, pdList)
                        With pc
                            .Text1 = dts(col_c)
                            .FontColor = Color.Black
                            .FontSet(F_FSss, "ＭＳ ゴシック")
                        End With
                        pc = pc.CellCopy(pc, pdList)
                    Else
                        ' 実施日, ２回 and ３回 are each printed at the same spot, so non-empty marks
                        ' overlap the day number; empty entries add blank cells.
                        With pc
                            .Text1 = iData.訪問日_実施日(CInt(dts(col_c)))
                            .FontSet(dS, sKey, False, False)
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央位置
                            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上位置
                            .BackColor = Color.Empty
                        End With
                        pc = pc.CellCopy(pc, pdList)
                        With pc
                            .Text1 = iData.訪問日_２回(CInt(dts(col_c)))
                            .FontSet(dS, sKey, False, False)
                        End With
                        pc = pc.CellCopy(pc, pdList)
                        With pc
                            .Text1 = iData.訪問日_３回(CInt(dts(col_c)))
                            .FontSet(dS, sKey, False, False)
                        End With
                        pc = pc.CellCopy(pc, pdList)
                    End If

                    ' 特別, 長時間 and 複数名 are printed after either branch.
                    With pc
                        .Text1 = iData.訪問日_特別(CInt(dts(col_c)))
                        .FontSet(dS, sKey, False, False)
                    End With
                    pc = pc.CellCopy(pc, pdList)

                    With pc
                        .Text1 = iData.訪問日_長時間(CInt(dts(col_c)))
                        .FontSet(dS, sKey, False, False)
                    End With
                    pc = pc.CellCopy(pc, pdList)

                    With pc
                        .Text1 = iData.訪問日_複数名(CInt(dts(col_c)))
                        .FontSet(dS, sKey, False, False)
                    End With
                    pc = pc.CellCopy(pc, pdList)

                    ' 緊急訪問 is drawn only when the checkbox is on.
                    If クライアントForm.chk訪問日.Checked Then
                        With pc
                            .Text1 = iData.訪問日_緊急訪問(CInt(dts(col_c)))
                            .FontSet(dS, sKey, False, False)
                        End With
                        pc = pc.CellCopy(pc, pdList)
                    End If
                End If
                col_c += 1
            Next
            ' The row step is pc.height, which stays at iRow幅 (35) because no mark step changes
            ' the height: rows fall at 1640, 1675, 1710 and so on.
            c = c + pc.height
        Next

    End Sub
    ''' <summary>
    ''' An alternative 訪問日 layout. It collects each day's non-empty marks, orders them by configured
    ''' priority strings, and prints them using the rule in 医療看護_訪問日記号_ルール ("一", "右" or "重").
    ''' </summary>
    Public Sub Print様式第四_Body２_訪問日_Option(iData As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))

        Dim dts() As String
        Dim liIndex開始, li日数 As Integer
        Dim pc As c印刷_Cell, i, col As Integer
        Dim iCol幅 As Integer
        Dim iRow幅 As Integer
        Dim sKey As String = "ＭＳ 明朝"
        Dim dS As Integer = 13
        Dim iX As Integer

        pc = New c印刷_Cell() : pdList.Add(pc)
        With pc
            .FrameBold = 2
            .top = 1860 : .width = 790 : .left = 970 : .height = 220
            .BackColor = Color.White : .NoFrame = False
        End With
        pc = pc.CellCopy(pc, pdList)
        With pc
            .top = 1870 : .width = 760 : .left = 970 : .height = 25
            .FontSet(F_FSS, "ＭＳ ゴシック")
            .Text1 = "訪問日"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左位置
            .BackColor = Color.White : .NoFrame = True
        End With
        pc = pc.CellCopy(pc, pdList)


        ReDim dts(42) '３０日分は必要
        Dim week As Integer
        week = fc.d日付関係.曜日_Index(fc.d日付関係.月初(iData.出力対象年月), True)
        li日数 = fc.d日付関係.日付D_Int(fc.d日付関係.月末(iData.出力対象年月))
        For i = 1 To week - 1
            dts(i) = ""
        Next
        liIndex開始 = 1
        For i = week To week + li日数 - 1
            dts(i) = CStr(liIndex開始)
            liIndex開始 += 1
        Next
        For i = week + 1 + li日数 To 42
            dts(i) = ""
        Next


        '行・列のカーソル位置
        Dim c As Integer = 1900
        Dim r As Integer = 1050
        ' Day cells are 45 wide but columns are 105 apart, leaving room for marks beside each
        ' number: column 1 sits at 1050 and column 2 at 1155.
        iCol幅 = 45
        iX = 105
        iRow幅 = 30
        Dim col_c As Integer = 1
        For row_r As Integer = 1 To 6
            For col = 1 To 7
                If col = 1 Then
                    pc.width = iCol幅 : pc.left = r - iX
                End If
                With pc
                    .Text1 = dts(col_c)
                    .left = .left + iX : .top = c : .height = iRow幅
                    .FontSet(F_FSss, "ＭＳ ゴシック")
                    .FontColor = Color.Black
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央位置
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上位置
                    .BackColor = Color.Empty
                    .NoFrame = True
                End With
                pc = pc.CellCopy(pc, pdList)

                If "" <> dts(col_c) Then

                    ' ls記号 holds only non-empty marks, so an empty mark can never be matched by
                    ' the Contains and InStr tests below.
                    Dim ls記号 As New List(Of String)
                    ' As in the standard layout, a 特別複数回 mark replaces ２回, ３回 and 特別 when the
                    ' checkbox is on.
                    If クライアントForm.chk訪問日.Checked AndAlso "" <> iData.訪問日_特別複数回(CInt(dts(col_c))) Then
                        ls記号.Add(iData.訪問日_特別複数回(CInt(dts(col_c))))
                    Else
                        If "" <> iData.訪問日_２回(CInt(dts(col_c))) Then ls記号.Add(iData.訪問日_２回(CInt(dts(col_c))))
                        If "" <> iData.訪問日_３回(CInt(dts(col_c))) Then ls記号.Add(iData.訪問日_３回(CInt(dts(col_c))))
                        If "" <> iData.訪問日_特別(CInt(dts(col_c))) Then ls記号.Add(iData.訪問日_特別(CInt(dts(col_c))))
                    End If
                    ' 実施日, 長時間 and 複数名 are collected in both cases.
                    If "" <> iData.訪問日_実施日(CInt(dts(col_c))) Then ls記号.Add(iData.訪問日_実施日(CInt(dts(col_c))))
                    If "" <> iData.訪問日_長時間(CInt(dts(col_c))) Then ls記号.Add(iData.訪問日_長時間(CInt(dts(col_c))))
                    If "" <> iData.訪問日_複数名(CInt(dts(col_c))) Then ls記号.Add(iData.訪問日_複数名(CInt(dts(col_c))))
                    If クライアントForm.chk訪問日.Checked Then
                        If "" <> iData.訪問日_緊急訪問(CInt(dts(col_c))) Then ls記号.Add(iData.訪問日_緊急訪問(CInt(dts(col_c))))
                    End If

                    Dim ci = mCashManager.m初期値情報
                    ' The output order is 特別複数回 first, then 緊急訪問, then marks grouped by the six
                    ' configured strings.
                    Dim li_出力する記号セット As New List(Of String)
                    '特別複数回優先印字
                    If ls記号.Contains(iData.訪問日_特別複数回(CInt(dts(col_c)))) Then
                        li_出力する記号セット.Add(iData.訪問日_特別複数回(CInt(dts(col_c))))
                    End If

                    If ls記号.Contains(iData.訪問日_緊急訪問(CInt(dts(col_c)))) Then
                        li_出力する記号セット.Add(iData.訪問日_緊急訪問(CInt(dts(col_c))))
                    End If
                    ' The configured strings are tried in order 一 to 六, so an earlier string gives
                    ' higher priority.
                    For Each lsHeadCharSource As String In New String() {
                             ci.医療看護_訪問日記号_一,
                             ci.医療看護_訪問日記号_二,
                             ci.医療看護_訪問日記号_三,
                             ci.医療看護_訪問日記号_四,
                             ci.医療看護_訪問日記号_五,
                             ci.医療看護_訪問日記号_六
                        }
                        ' A mark is added once for every configured string that contains it. A
                        ' mark already added above, or one found in several strings, can therefore
                        ' appear more than once.
                        For Each lsTargetChar As String In ls記号
                            If 0 < InStr(lsHeadCharSource, lsTargetChar) Then li_出力する記号セット.Add(lsTargetChar)
                        Next
                    Next


                    ' Rule "一" prints only the first non-empty entry of the ordered set.
                    If "一" = ci.医療看護_訪問日記号_ルール Then
                        For Each ls In li_出力する記号セット
                            If iData.訪問日_特別複数回(CInt(dts(col_c))) = ls Then
                                ' 特別複数回を優先出力
                                Me.m_Print訪問日_特別複数回(pc, pdList, dS, sKey, dts(col_c))
                                Exit For
                            ElseIf "" <> ls Then
                                ' Under this rule the mark keeps its default order 0, so it is
                                ' printed once at the day cell's position.
                                Me.m_Print訪問日_記号指定(pc, pdList, dS, sKey, ls)
                                Exit For

                            End If
                        Next
                    Else
                        Dim li_出力する記号セット2 As New List(Of String)
                        ' This assignment makes both names refer to the same list object, so no
                        ' copy is made.
                        li_出力する記号セット2 = li_出力する記号セット
                        ' Rule "右" prints up to three marks side by side, passing li状態 as their
                        ' position.
                        If "右" = ci.医療看護_訪問日記号_ルール Then
                            Dim li状態 As Integer = 0
                            For Each ls As String In li_出力する記号セット2
                                Dim iX印刷開始横 As Integer
                                ' The first mark uses font size 13; every later one uses 13 − 6 =
                                ' 7.
                                iX印刷開始横 = dS - CInt(IIf(0 < li状態, 1, 0)) * 6
                                If iData.訪問日_特別複数回(CInt(dts(col_c))) = ls Then
                                    Me.m_Print訪問日_特別複数回(pc, pdList, iX印刷開始横, sKey, dts(col_c), li状態)
                                    li状態 += 1

                                ElseIf "" <> ls Then
                                    Me.m_Print訪問日_記号指定(pc, pdList, iX印刷開始横, sKey, ls, li状態)
                                    li状態 += 1

                                End If
                                ' Printing stops once three marks have been drawn.
                                If 3 = li状態 Then Exit For
                            Next
                            ' 重複の処理
                        ElseIf "重" = ci.医療看護_訪問日記号_ルール Then
                            ' Rule "重" prints every entry at size 13 on the same spot. With any
                            ' other rule value, only the day number is printed.
                            For Each ls In li_出力する記号セット2
                                If iData.訪問日_特別複数回(CInt(dts(col_c))) = ls Then
                                    ' 特別複数回を優先出力
                                    Me.m_Print訪問日_特別複数回(pc, pdList, dS, sKey, dts(col_c))
                                ElseIf "" <> ls Then
                                    Me.m_Print訪問日_記号指定(pc, pdList, dS, sKey, ls)

                                End If
                            Next

                        End If
                    End If
                End If
                col_c += 1
            Next
            c = c + pc.height
        Next

    End Sub

    ''' <summary>
    ''' Prints one mark on the working cell and leaves that cell at its original left position and
    ''' width, so the caller can place the next mark from the same spot. oPCell is ByRef, so the
    ''' caller's cell becomes the last copy.
    ''' </summary>
    Private Sub m_Print訪問日_記号指定(ByRef oPCell As c印刷_Cell, ByRef oPdList As List(Of c印刷_Cell), i記号_size As Integer, i記号_FontName As String _
                                   , i記号 As String, Optional i記号_order As Integer = 0)
        Dim dX = oPCell.left '' 印字ルーチンは左右の端に１回づつ空を入れることがある（罫線を準じさせるため）

        ' dX and dW are saved here and restored at the end whenever an order above 0 moved or
        ' narrowed the cell.
        Dim dW = oPCell.width
        ' For order n, the cell is copied rightward n times, and every copy goes through oPdList;
        ' only the first copy is narrowed by 15.
        If 0 < i記号_order Then
            For ix左に詰める印字横幅を作る数 As Integer = 1 To i記号_order
                oPCell = oPCell.CellCopy(oPCell, oPdList, FCLib.en.印刷セル_コピー方向.右へ, 1)
                If 1 = ix左に詰める印字横幅を作る数 Then
                    oPCell.width = oPCell.width - 15
                End If
            Next
        End If
        With oPCell
            ' Order 0 shifts the mark 5 left, and the shift is undone after the copy below.
            If i記号_order = 0 Then
                .left = .left - 5
            End If
            .Text1 = i記号
            .FontSet(i記号_size, i記号_FontName)
            .FontColor = Color.Black
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央位置
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央位置
            .BackColor = Color.Empty
        End With
        oPCell = oPCell.CellCopy(oPCell, oPdList)
        ' The restore matches whichever adjustment was made above.
        If 0 < i記号_order Then
            oPCell.left = dX
            oPCell.width = dW
        Else
            oPCell.left = oPCell.left + 5
        End If
    End Sub

    ''' <summary>
    ''' Prints the 特別複数回 marker "▲" in light gray, then the black day number over it in the standard
    ''' day font. The sideways shift shrinks as the order grows.
    ''' </summary>
    Private Sub m_Print訪問日_特別複数回(ByRef oPCell As c印刷_Cell, ByRef oPdList As List(Of c印刷_Cell), i記号_size As Integer, i記号_FontName As String _
                                     , i日付 As String, Optional i記号_order As Integer = 0)
        With oPCell
            If i記号_order = 0 Then
                .Text1 = "▲"
            Else
                .Text1 = Mid(.Text1 & fc.s文字関係.RepeatString(i記号_order + 1, "　"), 1, i記号_order + 1) & "▲"
            End If
            ' The left shift is 5 at order 0, 3 at order 1 and 1 at order 2; it is added back for
            ' the day number below.
            .left = .left - (5 - i記号_order * 2)
            .FontSet(i記号_size, i記号_FontName, False, False)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央位置
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上位置
            .BackColor = Color.Empty
            .FontColor = Color.FromArgb(220, 220, 220)
        End With
        ' The day number cell is a copy of the marker cell, so it shares the marker's top and
        ' alignment.
        oPCell = oPCell.CellCopy(oPCell, oPdList)
        With oPCell
            .Text1 = i日付
            .FontColor = Color.Black
            .FontSet(F_FSss, "ＭＳ ゴシック")
            .left = .left + (5 - i記号_order * 2)
        End With
        oPCell = oPCell.CellCopy(oPCell, oPdList)
        With oPCell
            .BackColor = Color.Empty
        End With
    End Sub

    ''' <summary>
    ''' Fills one page with framed 20×20 cells over the printable area, then appends the filled
    ''' pdList to pdListOfList as a separate page.
    ''' </summary>
    Public Sub Print方眼紙(ByRef pdList As List(Of c印刷_Cell), ByRef pdListOfList As List(Of List(Of c印刷_Cell)))

        Dim pc As New c印刷_Cell : pdList.Add(pc)

        Dim i頁_最大横幅 As Integer = m印刷処理.PrintableSize.Width
        Dim i頁_最大縦幅 As Integer = m印刷処理.PrintableSize.Height
        Dim iCol幅 As Integer = 20
        Dim iRow幅 As Integer = 20

        Dim col_c As Integer = 0
        Dim row_r As Integer = 0
        ' Both bounds are inclusive, so the last row and column may extend past the printable
        ' edge. For example, a width of 100 gives columns at 0, 20, … 100, which is six cells.
        While row_r <= i頁_最大縦幅
            col_c = 0
            While col_c <= i頁_最大横幅

                With pc
                    .FrameBold = 3
                    .NoFrame = False
                    .top = row_r : .left = col_c : .height = iRow幅 : .width = iCol幅
                    .Text1 = ""
                End With
                pc = pc.CellCopy(pc, pdList)
                col_c = col_c + iCol幅
            End While
            row_r = row_r + iRow幅
        End While
        pdListOfList.Add(pdList)
    End Sub

    ''' <summary>
    ''' Each 下船3月 member is its base 共済 value plus 100 (31→131 and so on), and the 合計/小計 rows use
    ''' values from 200 up.
    ''' </summary>
    Public Enum en様式一
        公費併用 = 0
        協会 = 1
        船_職務上 = 102
        船_職務外 = 2
        日雇 = 3
        日雇特別 = 4
        共済_国家公務 = 31
        共済_国家公務_下船3月 = 131
        共済_地方公務 = 32
        共済_地方公務_下船3月 = 132
        共済_警察 = 33
        共済_警察_下船3月 = 133
        共済_学校 = 34
        共済_学校_下船3月 = 134
        組合 = 6
        自衛 = 7

        退職_特定健保 = 63
        退職_国家公務 = 72
        退職_地方公務 = 73
        退職_警察 = 74
        退職_学校 = 75

        合計_船 = 200
        合計_共済_一般 = 201
        合計_共済_下船3月 = 202
        合計_退職 = 203
        小計 = 204

    End Enum
    Public Enum en様式三
        高齢一般低所得 = 0
        高齢７割 = 1

        公費使用 = 2
    End Enum
    Public Enum en様式二
        国保_高齢一般 = 0
        国保_高齢７割 = 1

        国保_本人家族 = 2
        国保_６歳 = 3

        退職者_本人 = 4
        退職者_家族 = 5
        退職者_６歳 = 6

        公費使用 = 7
    End Enum

    ''' <summary>
    ''' Members are listed out of numeric order, so code that reads them must go by value and not by
    ''' position.
    ''' </summary>
    Public Enum 公費法別
        戦傷病者_療養給付 = 13
        戦傷病者_更生医療 = 14
        原爆_認定疾病医療 = 18
        生活保護法_医療扶助 = 12
        結核予防法 = 11
        心身喪失等 = 30
        精神通院医療 = 21
        更生医療 = 15
        育成医療 = 16
        療養介護医療 = 24
        原爆_一般疾病医療 = 19
        特定疾患治療 = 51
        肝炎治療 = 38
        中国残留邦人等 = 25
        石綿 = 66
        児童福祉法の措置等 = 53
        小児慢性特定疾患治 = 52
    End Enum
End Class

''' <summary>
''' Flags for optional items on the printed claim; all six are Boolean auto-properties that start
''' False.
''' </summary>
Public Class c画面_請求_医療保険請求_印刷オプション
    Property Is負担金額_公費 As Boolean
    Property Is負担金額_公費_0円でも記載 As Boolean
    Property Is実日数 As Boolean
    Property Is訪問日 As Boolean
    Property Is給付率 As Boolean
    Property Is給付率_自県分は省略 As Boolean
End Class
