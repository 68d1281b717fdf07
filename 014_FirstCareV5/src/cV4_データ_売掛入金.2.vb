' Builds the yearly receivables and payments report for a list of users as pages of positioned
' print cells, and appends those pages to m印刷処理.PrintDataListOfList. print年次集計 first turns each
' user's records into a list of exactly twelve monthly entries, April through March of the fiscal
' year, and sums the same twelve months into a totals row. It then splits the users into blocks of
' 30 rows. Each block produces four pages: one for April to June with the title, print date,
' period and cumulative-uncollected column, and three more from print年次集計_7月から3ヶ月ずつ_次年度繰越し for
' July to September, October to December and January to March. A running page number, passed
' ByRef, is raised by print年次集計_フッタ行 on every page.
Imports FCLib
Imports FCLib.fc.d日付関係
Imports FCLib.fc.s文字関係
Imports FCLib.mAdo

Partial Public Class cV4_データ_売掛入金
    Inherits cデータ_基本

    ''' <summary>
    ''' Year-month as an Integer, compared against 西暦YM_Int of a date, so each record belongs to one
    ''' calendar month.
    ''' </summary>
    Public 対象年月 As Integer
    ''' <summary>
    ''' Printed in the name column after passing through Mid_半角文字数指定 with a width of 15.
    ''' </summary>
    Public 氏名 As String

    Public 当月請求金額_保険内 As Integer
    Public 当月請求金額_保険外 As Integer
    ''' <summary>
    ''' Includes the amount carried in from the previous month; the report prints this value minus
    ''' 合計_前月繰越し分 as the month's own sales.
    ''' </summary>
    Public 合計_当月請求金額 As Integer
    Public 合計_前月繰越し分 As Integer
    ''' <summary>
    ''' A nonzero value marks the month as "繰越" in the 処理 column, and the March value fills the
    ''' 次年度繰越 column.
    ''' </summary>
    Public 合計_次月繰越し分 As Integer
    Public 合計_回収済み金額 As Integer
    ''' <summary>
    ''' A nonzero value, when there is no next-month carry, marks the month as "保留".
    ''' </summary>
    Public 合計_当月のみ未回収分 As Integer
    ''' <summary>
    ''' Only the March entry (month index 11) is printed, in the 未収分累計 column of the first page of
    ''' each block.
    ''' </summary>
    Public 当月時点_未収分累計 As Integer
    '-------------------------------------------------------------------------------
    Public Shared Sub PrintMain売掛入金管理年次集計_印刷処理(iリスト As List(Of cV4_データ_売掛入金),
                                                i全利用者_一覧リスト As List(Of c一覧表示_データクラス),
                                                i年度_YYYYMMDD As Date)
        '---------------------------------------------------------------------
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))()
        ' Clears the page list before building, so the printed document holds only this report's
        ' pages in the order print年次集計 appends them.
        print年次集計(iリスト, i全利用者_一覧リスト, i年度_YYYYMMDD)

    End Sub
    ''' <summary>
    ''' Does the whole job: normalises every user's data to twelve months, builds the totals row,
    ''' and drives the page builders block by block, sharing serialPageNo across all of their calls.
    ''' </summary>
    Private Shared Sub print年次集計(i全利用者_売掛入金データリスト As List(Of cV4_データ_売掛入金),
                                    i全利用者_一覧リスト As List(Of c一覧表示_データクラス),
                                    i年度_YYYYMMDD As Date)
        ' The last month index in a fiscal year: index 0 is April and index 11 is March.
        Const Max_L = 11

        Dim 月リスト(Max_L + 1) As List(Of cV4_データ_売掛入金)
        Dim 全利用者_集計表リスト As New List(Of List(Of cV4_データ_売掛入金))
        Dim 利用者_1人分_年次集計データリスト As List(Of cV4_データ_売掛入金)
        Dim 一覧表データ As c一覧表示_データクラス
        Dim w日付 As Date
        Dim w必要月額データ As cV4_データ_売掛入金
        Dim i As Integer
        Dim w内容クリア済み As Boolean
        Dim w未登録 As cV4_データ_売掛入金
        Dim wJ As Integer
        Dim w利用者_データリスト As List(Of cV4_データ_売掛入金)
        Dim wデータリスト As cV4_データ_売掛入金
        Dim p1Col As Integer
        Dim 合計行_売掛入金データ As List(Of cV4_データ_売掛入金)
        Dim wI As Integer
        Dim w合計行_売掛入金データ As cV4_データ_売掛入金
        Dim w印刷ページ As List(Of c印刷_Cell)

        '開始月（利用者ごと）
        Dim w開始日 As Date = i年度_YYYYMMDD

        ' January to March belong to the fiscal year that began the previous April. Going back
        ' three months moves such a date into the previous calendar year. For example, 2024-02-15
        ' becomes 2023-11-15, while 2024-05-10 is left unchanged.
        If 3 >= 西暦M_Int(w開始日) Then
            w開始日 = 翌月または前月(w開始日, -3)
        End If
        ' Year times 100 plus 4 gives the April year-month, e.g. 2023*100+4 = 202304, turned into
        ' the first day of that month. The examples above give 2023-04-01 and 2024-04-01.
        w開始日 = 西暦YM_Int2Date月初(西暦Y_Int(w開始日) * 100 + 4)

        利用者_1人分_年次集計データリスト = New List(Of cV4_データ_売掛入金)
        For Each 一覧表データ In i全利用者_一覧リスト
            ' Picks this user's records out of the full list by the user's PK_Key.
            Dim 利用者_年間集計表全体 As List(Of cV4_データ_売掛入金) = Get利用者指定_売掛入金データ_リスト(i全利用者_売掛入金データリスト, 一覧表データ.利用者キャッシュデータ.PK_Key)
            利用者_1人分_年次集計データリスト = New List(Of cV4_データ_売掛入金)
            w日付 = w開始日
            ' Builds a zero-amount record for each of the twelve months and hands it to
            ' Insertデータが存在しないときだけ, so the user's list is padded for months with no data.
            For i = 0 To 11
                w必要月額データ = New cV4_データ_売掛入金
                w必要月額データ.Set初期設定(一覧表データ.利用者キャッシュデータ, "", "", 西暦YM_Int(w日付), Nothing, 0, 0, 0)
                Insertデータが存在しないときだけ(利用者_年間集計表全体, w必要月額データ)
                w日付 = 翌月または前月(w日付, 1)
            Next

            ' Called after the padding, so it works on a list where all twelve months of the year
            ' have been supplied.
            Calc利用者指定_前月_次月繰越分と保留分(利用者_年間集計表全体, 一覧表データ.利用者キャッシュデータ.PK_Key, Nothing)
            w日付 = w開始日
            ' Takes the first record matching each month, in order from April. The resulting list
            ' is indexed by month offset, and all later code reads indices 0 to 11 from it.
            For i = 0 To 11
                w内容クリア済み = False
                For Each w未登録 In 利用者_年間集計表全体
                    If w未登録.対象年月 = 西暦YM_Int(w日付) Then
                        利用者_1人分_年次集計データリスト.Add(w未登録)
                        w内容クリア済み = True
                        Exit For
                    End If
                Next

                w日付 = 翌月または前月(w日付, 1)
            Next
            全利用者_集計表リスト.Add(利用者_1人分_年次集計データリスト)
        Next

        Const 行数 = 30
        Const 行の高さ = 46
        Const 孫セルPrintWidth = 2725
        ' Ceiling division by the rows per page. For example, 61 users gives (61+29)/30 = 3
        ' blocks, and 60 users gives 2. With no users the page loop never runs and nothing is
        ' printed.
        Dim pageTotal As Integer = CInt(Fix((全利用者_集計表リスト.Count + 行数 - 1) / 行数))
        Dim serialPageNo = 0
        ' The fiscal-year start date, used for the period text and for every month caption.
        Dim 対象年月日_YYYY年4月1日 = w開始日
        Dim 印刷日付 = 当日(False)

        合計行_売掛入金データ = New List(Of cV4_データ_売掛入金)
        ' The totals row is a list of twelve blank records, one per month offset, in the same
        ' shape as a user's row, so the page builders can print it with the same code.
        For wJ = 0 To Max_L
            w合計行_売掛入金データ = New cV4_データ_売掛入金
            w合計行_売掛入金データ.氏名 = vbTab & "合計"
            合計行_売掛入金データ.Add(New cV4_データ_売掛入金)
        Next
        ' Adds every user's month entries into the totals entry with the same month offset. This
        ' relies on each user list holding twelve entries in April-to-March order.
        For Each w利用者_データリスト In 全利用者_集計表リスト
            'w利用者の１行分
            For wJ = 0 To Max_L
                wデータリスト = 合計行_売掛入金データ(wJ)
                wデータリスト.合計_回収済み金額 += w利用者_データリスト(wJ).合計_回収済み金額
                wデータリスト.合計_次月繰越し分 += w利用者_データリスト(wJ).合計_次月繰越し分
                wデータリスト.合計_前月繰越し分 += w利用者_データリスト(wJ).合計_前月繰越し分
                wデータリスト.合計_当月のみ未回収分 += w利用者_データリスト(wJ).合計_当月のみ未回収分
                wデータリスト.合計_当月請求金額 += w利用者_データリスト(wJ).合計_当月請求金額

                wデータリスト.当月請求金額_保険内 += w利用者_データリスト(wJ).当月請求金額_保険内
                wデータリスト.当月請求金額_保険外 += w利用者_データリスト(wJ).当月請求金額_保険外
                ' The cumulative uncollected amount is summed per month as well, so the totals row
                ' shows the March sum in the 未収分累計 column.
                wデータリスト.当月時点_未収分累計 += w利用者_データリスト(wJ).当月時点_未収分累計


            Next
        Next

        ' The grey background marks the totals row.
        Dim 背景色はグレー = Color.FromArgb(230, 230, 230)
        Dim 合計行_背景色 = 背景色はグレー

        Dim d_title = New c印刷_Cell
        Dim wX As Integer

        Dim p1Width As Integer
        Dim p2Width As Integer

        Dim w列幅座標() As Integer
        Dim p1top As Integer
        '-----------------------
        Dim wページNo As Integer
        ReDim w列幅座標(10)

        ' Each iteration covers one block of up to 30 users and produces four consecutive pages
        ' for it.
        For p1Col = 0 To pageTotal - 1
            p1Width = 行数
            p2Width = 孫セルPrintWidth
            ' Index of the block's first user in 全利用者_集計表リスト, e.g. block 2 starts at 60.
            p1top = p1Col * p1Width

            w印刷ページ = New List(Of c印刷_Cell)
            ' April to June page, which also carries the title, print date and fiscal period.
            print年次集計_項番から6月分まで(w印刷ページ,
                                     全利用者_集計表リスト, p1top,
                                     合計行_売掛入金データ, 合計行_背景色,
                                     p1Col, pageTotal, serialPageNo, p2Width,
                                     p1Width, 行の高さ, 対象年月日_YYYY年4月1日, 印刷日付)
            m印刷処理.PrintDataListOfList.Add(w印刷ページ)
            '-----------------------------------------------------------
            For wページNo = 1 To 3
                wI = wページNo * 3
                wX = wI + 2

                w印刷ページ = New List(Of c印刷_Cell)
                print年次集計_7月から3ヶ月ずつ_次年度繰越し(w印刷ページ,
                                                  全利用者_集計表リスト, p1top,
                                                  合計行_売掛入金データ, 合計行_背景色,
                                                  p1Col, pageTotal, serialPageNo, p2Width,
                                                  p1Width, 行の高さ, 対象年月日_YYYY年4月1日, wI, wX)
                m印刷処理.PrintDataListOfList.Add(w印刷ページ)
            Next
            '-----------------------------------------------------------

        Next

    End Sub
    '-------------------------------------------------------------------------------
    Private Shared Sub print年次集計_項番から6月分まで(pdList As List(Of c印刷_Cell),
                                              ByVal 利用者_年月別_売掛入金データリストListOfList As List(Of List(Of cV4_データ_売掛入金)),
                                              ByVal リスト開始idx As Integer,
                                              ByVal 合計行_売掛入金データ As List(Of cV4_データ_売掛入金),
                                              ByVal 合計行_背景色 As Color,
                                              ByVal pageNo As Integer,
                                              ByVal pageTotal As Integer,
                                              ByRef serialPageNo As Integer,
                                              ByVal printWidth As Integer,
                                              ByVal 行数 As Integer,
                                              ByVal 行の高さ As Integer,
                                              ByVal 対象年月日_YYYY年4月1日 As Date,
                                              ByVal 印刷日付 As Date)

        ' Draws one page for April to June. It places the title, print date, period and the
        ' two-row table header. For every header cell that data is printed under, it keeps a
        ' reference in documentTable2Cell1行目月ブロック起点. Each data row copies those cells downward, so
        ' the table grows one row at a time.
        Dim 月区切罫線色 = Color.FromArgb(212, 212, 212)
        Dim isLastPage As Boolean
        Dim idx As Integer
        Dim wデータ行 As List(Of cV4_データ_売掛入金)
        Dim w背景色 As Color
        Dim xLeft As Integer
        Dim w主セルpitch As Integer
        Dim w月ブロック As c印刷_Cell

        ' Vertical positions are in the print cell's own units. The title sits 30 above this
        ' value, and everything below it is placed 20 higher once the title is done.
        Dim d_XXXタイトル行Top5mmの下 = 100
        Dim x6mmの下 = 10

        Dim d_title = New c印刷_Cell(pdList)
        With d_title
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .WithUnderLine = 0
            .Text1 = "   　　　　売掛入金年額レポート   "
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.下側
            .NoFrame = True
            .left = 0
            .top = d_XXXタイトル行Top5mmの下 - 30
            .height = 0
            .width = printWidth
        End With
        ' The print date is copied at the title's position and then moved to start 450 units from
        ' the right edge.
        d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
        With d_title
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' A null print date falls back to today's date.
            If isNullDate(印刷日付) Then 印刷日付 = 当日(False)
            .Text1 = __和暦YMD_MyDate内部用(印刷日付, "")
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下側
            .NoFrame = True
            .left = printWidth - 450
            .width = 0
        End With
        Dim d_印刷日付 = d_title
        d_XXXタイトル行Top5mmの下 -= 20
        xLeft = 30
        Dim w印刷幅 = printWidth

        d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
        With d_title
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False

            ' The end of the period is the start plus 11 months, so April to March is shown,
            ' followed by "(1年間)".
            .Text1 = __和暦YM_MyDate内部用(対象年月日_YYYY年4月1日) _
                    & " ～ " & __和暦YM_MyDate内部用(翌月または前月(対象年月日_YYYY年4月1日, 11)) & "(1年間)"
            ' Removes a leading zero from the month number after the year in the period text.
            .Text1 = Replace(.Text1, "年0", "年")
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下側
            .NoFrame = True

            .left = xLeft
            .width = 0
        End With

        '----------------------------------------------------------------------------
        d_title = New c印刷_Cell
        ' A frameless grey bar the full print width, placed above the table header.
        pdList.Add(d_title)        '元データに貼り付け
        With d_title
            .NoFrame = True
            .BackColor = 月区切罫線色
            .left = xLeft
            .top = d_XXXタイトル行Top5mmの下
            .height = 30
            .width = w印刷幅
        End With
        '--------------------------------------------------------

        Dim w月ブロック_コピー元セル As c印刷_Cell
        Dim documentTable2Cell1行目月ブロック起点 = New List(Of c印刷_Cell)

        Dim xTopMid = d_XXXタイトル行Top5mmの下 + 50
        d_title = New c印刷_Cell(pdList)
        With d_title
            .left = xLeft
            .top = xTopMid
            .width = 55
            ' Spans both header rows. The data rows later reset the height to one row.
            .height = 行の高さ * 2
            .Text1 = "No."
            .FrameBold = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
        End With
        documentTable2Cell1行目月ブロック起点.Add(d_title)

        d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With d_title
            .width = 240
            .Text1 = "氏名"
        End With
        documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み

        w主セルpitch = 150
        d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With d_title
            ' 175 wide, the same width as the 次年度繰越 column on the last page.
            .width = w主セルpitch + 30 - 5
            .Text1 = "未収分累計"
        End With
        documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み
        ' Each month caption is copied to the right of the previous one, starting from the 未収分累計
        ' cell.
        Dim d_月区切罫線位置 = d_title

        For wMon = (0) To (2)
            d_title = d_月区切罫線位置.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With d_title
                ' A month caption spans five sub-columns of 150 each: 繰越, 当月売上, 入金額, 未収金額 and 処理.
                .width = w主セルpitch * 5
                .height = 行の高さ
                ' Month offset 0 to 2 from the April start, printed as a month number without a
                ' leading zero.
                .Text1 = Format(西暦M_Int(翌月または前月(対象年月日_YYYY年4月1日, wMon)), "#") & "月"
            End With
            d_月区切罫線位置 = d_title


            ' Copied downward, the sub-columns form the second header row beneath the month
            ' caption.
            d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With d_title
                .width = w主セルpitch

                .Text1 = "繰越"

            End With
            documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み
            d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

            With d_title
                ' A framed two-column cell holding 当月売上 and 入金額. It is not stored in the column
                ' list, so each data row rebuilds it from the 繰越 cell.
                .width = w主セルpitch * 2
            End With
            w月ブロック = d_title

            d_title = w月ブロック.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
            With d_title
                .NoFrame = True
                .width = w主セルpitch

                .Text1 = "当月売上"
            End With
            documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み
            d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With d_title
                .width = w主セルpitch
                .Text1 = "入金額"
            End With
            documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み
            ' A zero-width cell with a thin frame, placed 150 into the block, drawn as the divider
            ' between 当月売上 and 入金額.
            d_title = w月ブロック.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
            With d_title
                .FrameBold = 1
                .left = .left + w主セルpitch
                .width = 0
            End With

            ' 未収金額 is copied from the block cell, so it starts to the right of the 300-wide block.
            d_title = w月ブロック.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With d_title
                .width = w主セルpitch
                .Text1 = "未収金額"
            End With
            documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み

            d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With d_title
                .width = w主セルpitch
                .Text1 = "処理"
            End With
            documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み

        Next

        isLastPage = False
        ' Runs one more iteration than the row count, so a totals row can still follow a full page
        ' of 30 users. With 60 users, the last page prints users 31 to 60 and then the totals row
        ' as its 31st row.
        For wRow = 0 To 行数

            If isLastPage = True Then
                Exit For
            End If

            w背景色 = Color.White
            wデータ行 = Nothing

            ' Past the end of the users: only the last block prints the totals row. isLastPage
            ' stops the loop on the next iteration.
            If (リスト開始idx + wRow >= 利用者_年月別_売掛入金データリストListOfList.Count) Then
                '行が存在しない場合
                If pageNo = pageTotal - 1 Then
                    '最終ページ目
                    wデータ行 = 合計行_売掛入金データ
                    w背景色 = 合計行_背景色
                    isLastPage = True
                Else
                    Exit For
                End If
            Else    '通常の行の場合
                ' Caps ordinary rows at 30 per page, since the loop bound allows 31.
                If wRow >= 行数 Then
                    Exit For
                End If
                wデータ行 = 利用者_年月別_売掛入金データリストListOfList(リスト開始idx + wRow)
            End If

            idx = 0
            ' idx walks the column list in header order. Each copied cell replaces its entry, so
            ' the next row is drawn beneath it.
            d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With d_title
                .height = 行の高さ

                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                If isLastPage Then
                Else
                    ' Row number counted across all pages, starting at 1. The totals row leaves it
                    ' blank.
                    .Text1 = CStr(1 + リスト開始idx + wRow) & " "
                End If

                .BackColor = w背景色

            End With
            documentTable2Cell1行目月ブロック起点(idx) = d_title

            idx = idx + 1
            d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With d_title
                .height = 行の高さ
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                If isLastPage Then .Text1 = "   合   計" Else .Text1 = Mid_半角文字数指定(wデータ行(0).氏名, 15, True)
                .BackColor = w背景色
            End With
            documentTable2Cell1行目月ブロック起点(idx) = d_title

            idx = idx + 1
            d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With d_title
                .height = 行の高さ
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                ' Uses the March entry, so the column shows the cumulative value at the end of the
                ' fiscal year.
                .Text1 = edit数値(wデータ行(11).当月時点_未収分累計, 10, "#,##0", "", " ")
                .BackColor = w背景色
            End With
            documentTable2Cell1行目月ブロック起点(idx) = d_title

            For wプラス3ヶ月 = 0 To (2)
                idx = idx + 1
                d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)
                With d_title
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右
                    .Text1 = edit数値(wデータ行(wプラス3ヶ月).合計_前月繰越し分, 10, "#,##0", "", " ")
                    .BackColor = w背景色
                End With
                documentTable2Cell1行目月ブロック起点(idx) = d_title

                ' Rebuilds the two-column block for this row to the right of the 繰越 cell and gives
                ' it the row background. The 当月売上 and 入金額 cells on top of it do not set their own
                ' background.
                d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
                With d_title
                    .width = w主セルpitch * 2
                    .BackColor = w背景色
                End With

                w月ブロック_コピー元セル = d_title
                idx = idx + 1
                d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)

                With d_title
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右
                    ' The month's own sales: billed total minus the amount carried in. For
                    ' example, 15,000 billed with 5,000 carried gives 10,000.
                    .Text1 = edit数値(wデータ行(wプラス3ヶ月).合計_当月請求金額 - wデータ行(wプラス3ヶ月).合計_前月繰越し分, 10, "#,##0", "", " ")
                End With
                documentTable2Cell1行目月ブロック起点(idx) = d_title
                idx = idx + 1
                d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)

                With d_title
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右
                    .Text1 = edit数値(wデータ行(wプラス3ヶ月).合計_回収済み金額, 10, "#,##0", "", " ")
                End With
                documentTable2Cell1行目月ブロック起点(idx) = d_title

                ' The same divider as in the header, repeated for this row inside the block.
                d_title = w月ブロック_コピー元セル.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
                With d_title
                    .FrameBold = 1
                    .left += w主セルpitch
                    .width = 0
                End With

                idx = idx + 1

                d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)
                With d_title
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右
                    .Text1 = edit数値(wデータ行(wプラス3ヶ月).合計_当月のみ未回収分, 10, "#,##0", "", " ")
                    .BackColor = w背景色
                End With
                documentTable2Cell1行目月ブロック起点(idx) = d_title
                idx = idx + 1
                d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)

                With d_title
                    .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                    ' Shows "繰越" when an amount goes to the next month, otherwise "保留" when only
                    ' this month's amount is uncollected, otherwise "－". The totals row always
                    ' shows "－".
                    .Text1 = "－"
                    If isLastPage Then
                    Else
                        If 0 <> wデータ行(wプラス3ヶ月).合計_次月繰越し分 Then
                            .Text1 = "繰越"
                        ElseIf 0 <> wデータ行(wプラス3ヶ月).合計_当月のみ未回収分 Then
                            .Text1 = "保留"
                        End If
                    End If
                    .BackColor = w背景色
                End With
                documentTable2Cell1行目月ブロック起点(idx) = d_title
            Next
        Next

        ' Adds the page number and raises the shared counter.
        print年次集計_フッタ行(pdList, printWidth, serialPageNo)

    End Sub
    '-------------------------------------------------------------------------------
    Private Shared Sub print年次集計_7月から3ヶ月ずつ_次年度繰越し(pdList As List(Of c印刷_Cell),
                                              ByVal 利用者_年月別_売掛入金データリストListOfList As List(Of List(Of cV4_データ_売掛入金)),
                                              ByVal リスト開始idx As Integer,
                                              ByVal 合計行_売掛入金データ As List(Of cV4_データ_売掛入金),
                                              ByVal 合計行_背景色 As Color,
                                              ByVal pageNo As Integer,
                                              ByVal pageTotal As Integer,
                                              ByRef serialPageNo As Integer,
                                              ByVal printWidth As Integer,
                                              ByVal 行数 As Integer,
                                              ByVal 行の高さ As Integer,
                                              ByVal 対象年月日_YYYY年4月1日 As Date,
                                              ByVal 開始月Idx As Integer,
                                              ByVal 終了月Idx As Integer)

        ' Draws one page for the month indices 開始月Idx to 終了月Idx. It has the same header bar, row
        ' loop, totals-row handling and column-walking scheme as the April to June page, but no
        ' title, date, period or 未収分累計 column. When the range reaches March, it adds a next-year
        ' carry column.
        Dim 月区切罫線色 = Color.FromArgb(212, 212, 212)
        Dim isLastPage As Boolean
        Dim idx As Integer
        Dim wデータ行 As List(Of cV4_データ_売掛入金)
        Dim w背景色 As Color
        Dim xLeft As Integer
        Dim w主セルpitch As Integer
        Dim w月ブロック As c印刷_Cell

        Dim d_XXXタイトル行Top5mmの下 = 100
        Dim x6mmの下 = 10
        ' Starts directly at the position the first page reaches after its title.
        d_XXXタイトル行Top5mmの下 -= 20
        xLeft = 30
        Dim w印刷幅 = printWidth

        Dim d_title As c印刷_Cell

        '----------------------------------------------------------------------------
        d_title = New c印刷_Cell
        pdList.Add(d_title)        '元データに貼り付け
        With d_title
            .NoFrame = True
            .BackColor = 月区切罫線色
            .left = xLeft
            .top = d_XXXタイトル行Top5mmの下
            .height = 30
            .width = w印刷幅
        End With
        '--------------------------------------------------------

        Dim w月ブロック_コピー元セル As c印刷_Cell
        Dim documentTable2Cell1行目月ブロック起点 = New List(Of c印刷_Cell)

        Dim xTopMid = d_XXXタイトル行Top5mmの下 + 50

        d_title = New c印刷_Cell(pdList)
        With d_title
            .left = xLeft
            .top = xTopMid
            .width = 55
            .height = 行の高さ * 2
            .Text1 = "No."
            .FrameBold = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
        End With
        documentTable2Cell1行目月ブロック起点.Add(d_title)

        d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With d_title
            .width = 240
            .Text1 = "氏名"
        End With
        documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み
        w主セルpitch = 150
        ' The first month caption is copied to the right of the 氏名 cell.
        Dim d_月区切罫線位置 = d_title

        For wMon = 開始月Idx To 終了月Idx

            d_title = d_月区切罫線位置.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With d_title
                ' The frame, weight and centring are set explicitly because the caption is copied
                ' from the 氏名 cell.
                .NoFrame = False
                .FrameBold = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央

                .width = w主セルpitch * 5
                .height = 行の高さ
                ' wMon is an absolute offset from April, e.g. 6 gives October.
                .Text1 = Format(西暦M_Int(翌月または前月(対象年月日_YYYY年4月1日, wMon)), "#") & "月"
            End With
            d_月区切罫線位置 = d_title


            d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With d_title
                .width = w主セルpitch

                .Text1 = "繰越"

            End With
            documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み
            d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

            With d_title
                .width = w主セルpitch * 2
            End With
            w月ブロック = d_title

            d_title = w月ブロック.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
            With d_title
                .NoFrame = True
                .width = w主セルpitch

                .Text1 = "当月売上"
            End With
            documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み
            d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With d_title
                .width = w主セルpitch
                .Text1 = "入金額"
            End With
            documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み
            d_title = w月ブロック.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
            With d_title
                .FrameBold = 1
                .left = .left + w主セルpitch
                .width = 0
            End With

            d_title = w月ブロック.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With d_title
                .width = w主セルpitch
                .Text1 = "未収金額"
            End With
            documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み

            d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With d_title
                .width = w主セルpitch
                .Text1 = "処理"
            End With
            documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み
            ' Only March gets the extra column. It is moved up one row height and doubled so it
            ' spans both header rows. Its width of 175 matches the 未収分累計 column on the first page.
            If wMon = 11 Then
                d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
                With d_title
                    .top -= d_title.height
                    .height *= 2
                    .width = w主セルpitch + 30 - 5
                    .Text1 = "次年度"
                    .Text2 = "繰越"
                End With
                documentTable2Cell1行目月ブロック起点.Add(d_title)        '入力済み
            End If

        Next

        isLastPage = False
        For wRow = 0 To 行数

            If isLastPage = True Then
                Exit For
            End If

            w背景色 = Color.White
            wデータ行 = Nothing

            ' Same end-of-data handling as on the first page: the totals row appears only on the
            ' last block, followed by an exit.
            If (リスト開始idx + wRow >= 利用者_年月別_売掛入金データリストListOfList.Count) Then
                '行が存在しない場合
                If pageNo = pageTotal - 1 Then
                    '最終ページ目
                    wデータ行 = 合計行_売掛入金データ
                    w背景色 = 合計行_背景色
                    isLastPage = True
                Else
                    Exit For
                End If
            Else    '通常の行の場合
                If wRow >= 行数 Then
                    Exit For
                End If
                wデータ行 = 利用者_年月別_売掛入金データリストListOfList(リスト開始idx + wRow)
            End If

            ' Starts at -1 because every column, including the first, increments idx before use.
            idx = -1


            idx = idx + 1
            d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With d_title
                .height = 行の高さ

                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                If isLastPage Then
                Else
                    .Text1 = CStr(リスト開始idx + wRow + 1) & " "
                End If

                .BackColor = w背景色

            End With
            documentTable2Cell1行目月ブロック起点(idx) = d_title


            idx = idx + 1
            d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With d_title
                .height = 行の高さ
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                If isLastPage Then .Text1 = "   合   計" Else .Text1 = Mid_半角文字数指定(wデータ行(0).氏名, 15, True)
                .BackColor = w背景色
            End With
            documentTable2Cell1行目月ブロック起点(idx) = d_title


            ' Reads each user's entry by absolute month offset, which is why the user list must
            ' stay in April-to-March order.
            For wMon = 開始月Idx To 終了月Idx

                idx = idx + 1
                d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)
                With d_title
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右
                    .Text1 = edit数値(wデータ行(wMon).合計_前月繰越し分, 10, "#,##0", "", " ")
                    .BackColor = w背景色
                End With
                documentTable2Cell1行目月ブロック起点(idx) = d_title

                d_title = d_title.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
                With d_title
                    .width = w主セルpitch * 2
                    .BackColor = w背景色
                End With

                w月ブロック_コピー元セル = d_title
                idx = idx + 1
                d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)

                With d_title
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右
                    ' Billed total minus the carry-in, as on the April to June page.
                    .Text1 = edit数値(wデータ行(wMon).合計_当月請求金額 - wデータ行(wMon).合計_前月繰越し分, 10, "#,##0", "", " ")
                End With
                documentTable2Cell1行目月ブロック起点(idx) = d_title
                idx = idx + 1
                d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)

                With d_title
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右
                    .Text1 = edit数値(wデータ行(wMon).合計_回収済み金額, 10, "#,##0", "", " ")
                End With
                documentTable2Cell1行目月ブロック起点(idx) = d_title

                d_title = w月ブロック_コピー元セル.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
                With d_title
                    .FrameBold = 1
                    .left += w主セルpitch
                    .width = 0
                End With

                idx = idx + 1

                d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)
                With d_title
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右
                    .Text1 = edit数値(wデータ行(wMon).合計_当月のみ未回収分, 10, "#,##0", "", " ")
                    .BackColor = w背景色
                End With
                documentTable2Cell1行目月ブロック起点(idx) = d_title
                idx = idx + 1
                d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)

                With d_title
                    .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                    .Text1 = "－"
                    If isLastPage Then
                    Else
                        ' Same 繰越 / 保留 / "－" rule as on the first page.
                        If 0 <> wデータ行(wMon).合計_次月繰越し分 Then
                            .Text1 = "繰越"
                        ElseIf 0 <> wデータ行(wMon).合計_当月のみ未回収分 Then
                            .Text1 = "保留"
                        End If
                    End If
                    .BackColor = w背景色
                End With
                documentTable2Cell1行目月ブロック起点(idx) = d_title

                If wMon = 11 Then
                    idx = idx + 1
                    ' The double-height header cell is copied down and reset to one row. It shows
                    ' March's next-month carry as the amount carried into the next fiscal year.
                    d_title = documentTable2Cell1行目月ブロック起点(idx).CellCopy(pdList, en.印刷セル_コピー方向.下へ)
                    With d_title
                        .height = 行の高さ
                        .TextAlignH = en.印刷セル_テキスト印刷位置.右
                        .Text1 = edit数値(wデータ行(wMon).合計_次月繰越し分, 10, "#,##0", "", " ")
                        .BackColor = w背景色
                    End With
                    documentTable2Cell1行目月ブロック起点(idx) = d_title
                End If
            Next
        Next

        ' Each of these pages also takes the next serial page number.
        print年次集計_フッタ行(pdList, printWidth, serialPageNo)

    End Sub
    '-------------------------------------------------------------------------------
    Private Shared Sub print年次集計_フッタ行(pdList As List(Of c印刷_Cell),
                                        ByVal printWidth As Integer,
                                        ByRef ページ通し番号 As Integer)

        ページ通し番号 += 1
        ' The page number is centred across the full print width at a fixed height of 1700. The
        ' counter is raised first, so numbering starts at 1.
        Dim d_title = New c印刷_Cell(pdList)
        With d_title
            .top = 1700
            .width = printWidth
            .height = 50
            .NoFrame = True
            .Text1 = "- " & CStr(ページ通し番号) & " -"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With

    End Sub
End Class
'-------------------------------------------------------------------------------
