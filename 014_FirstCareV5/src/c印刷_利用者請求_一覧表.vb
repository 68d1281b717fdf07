''' <summary>
''' Builds the page data for a list of users' billing amounts. Exec利用者請求一覧表_印刷 clears
''' m印刷処理.PrintDataListOfList, walks the billing-calculation list, looks up each user's invoice
''' record and appends one List(Of c印刷_Cell) per page. Each page opens with a Header call and gets
''' one Detail row per matched user; a group's final page then gets Footer rows for the subtotal and
''' grand total. From target month 201910 the _201910 variants are used, which add a consumption-tax
''' column on a wider grid. The shared Is支払方法_対応 and 印刷_請求日 must be set before the call, and
''' vertical position passes between the helpers through a ByRef top coordinate that each one
''' advances.
''' </summary>
Public Class c印刷_利用者請求_一覧表


    ''' <summary>
    ''' Creation date shown in every header. A date that FCLib.mAdo.isNullDate treats as null makes
    ''' the header print today's date instead.
    ''' </summary>
    Public Shared 印刷_請求日 As Date
    ''' <summary>
    ''' When True, rows are split into runs of equal 利用者請求書_お支払い方法, each run with its own 小計, and
    ''' headers start at 70 instead of 100 to make room for the payment-method line. It is Shared,
    ''' so it applies to every instance and is read again by the headers during printing.
    ''' </summary>
    Public Shared Is支払方法_対応 As Boolean

#Region "メンバー"
    Dim m請求計算結果_利用者リスト As List(Of c請求_利用者情報)
    Dim m請求書データ_リスト As List(Of cデータ_請求_利用者請求書)
    ''' <summary>
    ''' Maximum detail rows per page. The 51st matched row of a group opens a new page.
    ''' </summary>
    Dim mページ内行数 As Integer = 50
#End Region
    ''' <summary>
    ''' Input order matters in grouped mode: only adjacent entries with the same payment method
    ''' share a group, so methods [A,B,A] give three groups and three subtotals. i対象年月_Int is a
    ''' yyyymm integer; 201909 picks the older layout, while 201910 and later pick the tax-column
    ''' one. Entries whose FK_利用者 has no invoice in i請求書データ_リスト are skipped and do not use up a row
    ''' number.
    ''' </summary>
    Sub Exec利用者請求一覧表_印刷(ByVal i対象年月_Int As Integer, ByVal i請求書データ_リスト As List(Of cデータ_請求_利用者請求書), ByVal i請求計算結果_利用者リスト As List(Of c請求_利用者情報))

        '現在登録されているリストを初期化する
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))           '印刷用データリスト

        ' x_ is the print width handed to every helper, and y_ is the running top coordinate. Each
        ' header resets y_, and each detail and footer row advances it.
        Dim pageNo, y_ As Integer
        Dim x_ As Integer = 1650
        ' shiteiCnt counts the payment-method groups formed so far; at the last group it decides
        ' whether a separate 小計 is worth printing.
        Dim shiteiCnt, shiteiTotal As Integer
        ' The tTotal values accumulate over all groups for the 総合計 line. ks1–ks5 and shiteiTotal
        ' hold the same sums for the current group and are cleared after each 小計. All are Integer,
        ' so sums must stay within Integer range or the addition overflows.
        Dim tTotal1, tTotal2, tTotal3, tTotal5, tTotal As Integer
        Dim ks1, ks2, ks3, ks5 As Integer
        shiteiCnt = 0
        shiteiTotal = 0
        tTotal1 = 0
        tTotal2 = 0
        tTotal3 = 0
        ks1 = 0
        ks2 = 0
        ks3 = 0
        ks5 = 0
        tTotal5 = 0
        tTotal = 0
        y_ = 0
        pageNo = 1

        ' first asks for a new page header before the next row. started records that the current
        ' group printed at least one row, and it gates both the footer and the final page push.
        Dim started, first As Boolean
        For idx As Integer = 0 To i請求計算結果_利用者リスト.Count - 1

            ' 請求計算結果リストより、請求番号に該当するものを抽出
            Dim seikyuList As New List(Of c請求_利用者情報)
            ' Payment method of the group's first entry; every header in this group shows it.
            Dim selectSiharai As String = i請求計算結果_利用者リスト(idx).利用者請求書_お支払い方法
            If Is支払方法_対応 Then
                Dim idx2 As Integer
                idx2 = 0
                ' Collects the run that starts at idx. idx always matches itself, so a group is
                ' never empty. The loop stops at the first entry with a different method or runs
                ' off the end, which leaves idx2 equal to Count.
                For idx2 = idx To i請求計算結果_利用者リスト.Count - 1
                    If i請求計算結果_利用者リスト(idx).利用者請求書_お支払い方法 <> i請求計算結果_利用者リスト(idx2).利用者請求書_お支払い方法 Then
                        Exit For
                    End If
                    seikyuList.Add(i請求計算結果_利用者リスト(idx2))
                Next
                ' Changing the loop variable makes the outer For resume right after the run. With
                ' methods [A,A,B], idx 0 takes entries 0–1, idx2 is 2, idx becomes 1, and Next
                ' lands on 2.
                idx = idx2 - 1
                shiteiCnt = shiteiCnt + 1
            Else
                ' Without grouping, the whole list forms one group; the Exit For at the bottom
                ' limits the outer loop to this single pass.
                For Each r As c請求_利用者情報 In i請求計算結果_利用者リスト
                    seikyuList.Add(r)
                Next
            End If

            first = True
            started = False
            Dim pdList As New List(Of c印刷_Cell)
            ' ss is the 0-based row index within this group. Row numbers and page breaks restart
            ' with each group, while pageNo keeps counting across groups.
            Dim ss As Integer = -1
            For idx3 As Integer = 0 To seikyuList.Count - 1
                Dim obj As c請求_利用者情報 = seikyuList(idx3)
                ' The printed figures come from the invoice record matched by FK_利用者, not from the
                ' calculation entry; obj only supplies the billing month for the header.
                Dim seikyusyoData As cデータ_請求_利用者請求書 = cデータ_請求_利用者請求書.Find(i請求書データ_リスト, seikyuList(idx3).FK_利用者)
                If seikyusyoData Is Nothing Then Continue For

                ss = ss + 1
                ' Breaks before rows 50, 100 and so on: a group with 120 matched rows fills pages
                ' of 50, 50 and 20 rows. The full page is stored here, and the next block opens a
                ' fresh list with its own header.
                If ss > 0 AndAlso ss Mod mページ内行数 = 0 Then
                    m印刷処理.PrintDataListOfList.Add(pdList)
                    started = False
                    pageNo += 1
                    first = True
                End If

                ' The header resets y_ to just below the column headings. The entry that opens
                ' each page supplies the month shown on it.
                If first Then
                    pdList = New List(Of c印刷_Cell)
                    '- ヘッダー -------------------------------------
                    If i対象年月_Int >= 201910 Then '税率変更のため
                        print_利用者請求一覧表_Header_201910(pdList, selectSiharai, x_, y_, pageNo, obj.請求年月_月初)
                    Else
                        print_利用者請求一覧表_Header(pdList, selectSiharai, x_, y_, pageNo, obj.請求年月_月初)
                    End If
                    first = False
                End If

                '-----------------------------------------------------------------
                '　利用者ごと
                '-----------------------------------------------------------------
                If i対象年月_Int >= 201910 Then
                    ' The row number printed is ss + 1. The helper moves y_ to just below the
                    ' row's rule.
                    print_利用者請求一覧表_Detail_201910(pdList, seikyusyoData, x_, ss, y_)
                Else
                    print_利用者請求一覧表_Detail(pdList, seikyusyoData, x_, ss, y_)
                End If

                ' 16/11/10 addition start
                ' 利用者請求一覧に付帯サービスを反映
                ks1 = ks1 + seikyusyoData.合計_利用者負担額_保険請求分
                ' 保険対象外 combines 全額自費分 and 保険外課金分. The detail row shows the same combined figure,
                ' so the column and its totals agree.
                ks2 = ks2 + (seikyusyoData.合計_利用者負担額_全額自費分 + seikyusyoData.合計_利用者_保険外課金分)
                ks3 = ks3 + seikyusyoData.合計_利用者_付帯サービス
                ks5 = ks5 + seikyusyoData.合計_消費税額
                shiteiTotal = shiteiTotal + seikyusyoData.合計_請求額
                ' 16/11/10 addition end
                tTotal1 = tTotal1 + seikyusyoData.合計_利用者負担額_保険請求分
                tTotal2 = tTotal2 + (seikyusyoData.合計_利用者負担額_全額自費分 + seikyusyoData.合計_利用者_保険外課金分)
                tTotal3 = tTotal3 + seikyusyoData.合計_利用者_付帯サービス
                tTotal5 = tTotal5 + seikyusyoData.合計_消費税額
                tTotal = tTotal + seikyusyoData.合計_請求額
                started = True


                FCLib.fc._DoEvents()
            Next

            ' started is False only when no entry of this group matched an invoice; such a group
            ' gets no footer and no page. If no group matches at all, PrintDataListOfList stays
            ' empty and no total is printed.
            If started Then
                ' 合計行
                If Is支払方法_対応 Then
                    ' With exactly one group in the whole list, its subtotal would equal the grand
                    ' total, so only 総合計 is printed.
                    If idx = i請求計算結果_利用者リスト.Count - 1 AndAlso shiteiCnt = 1 Then
                    Else
                        If i対象年月_Int >= 201910 Then
                            ' The tax sum ks5 is passed only to the 201910 footer, which has a
                            ' column for it.
                            print_利用者請求一覧表_Footer_201910(pdList, x_, y_, "　小計", ks1, ks2, ks3, ks5, shiteiTotal)
                        Else
                            ' The older footer has no tax column, so shiteiTotal goes into its
                            ' fourth amount, the 請求額 column.
                            print_利用者請求一覧表_Footer(pdList, x_, y_, "　小計", ks1, ks2, ks3, shiteiTotal)
                        End If
                        ' Resetting here lets the next group's subtotal start from zero.
                        ks1 = 0
                        ks2 = 0
                        ks3 = 0
                        ks5 = 0
                        shiteiTotal = 0
                    End If
                    ' On the last group, the grand total follows the subtotal on that group's
                    ' final page.
                    If idx = i請求計算結果_利用者リスト.Count - 1 Then
                        If i対象年月_Int >= 201910 Then
                            print_利用者請求一覧表_Footer_201910(pdList, x_, y_, "総合計", tTotal1, tTotal2, tTotal3, tTotal5, tTotal)
                        Else
                            print_利用者請求一覧表_Footer(pdList, x_, y_, "総合計", tTotal1, tTotal2, tTotal3, tTotal)
                        End If
                    End If
                Else
                    If i対象年月_Int >= 201910 Then
                        print_利用者請求一覧表_Footer_201910(pdList, x_, y_, "総合計", tTotal1, tTotal2, tTotal3, tTotal5, tTotal)
                    Else
                        print_利用者請求一覧表_Footer(pdList, x_, y_, "総合計", tTotal1, tTotal2, tTotal3, tTotal)
                    End If
                End If
                ' Stores the group's last page. pageNo advances so the next group's first header
                ' shows the following number.
                m印刷処理.PrintDataListOfList.Add(pdList)
                pageNo += 1
            ElseIf Is支払方法_対応 AndAlso idx = i請求計算結果_利用者リスト.Count - 1 AndAlso m印刷処理.PrintDataListOfList.Count > 0 Then
                ' The last group printed no row, so the grand total goes on the last stored page.
                pdList = m印刷処理.PrintDataListOfList(m印刷処理.PrintDataListOfList.Count - 1)
                ' Appending here reuses the y_ left by the previous group's footer. That value
                ' still matches the stored page, because no page has been started since.
                If i対象年月_Int >= 201910 Then
                    print_利用者請求一覧表_Footer_201910(pdList, x_, y_, "総合計", tTotal1, tTotal2, tTotal3, tTotal5, tTotal)
                Else
                    print_利用者請求一覧表_Footer(pdList, x_, y_, "総合計", tTotal1, tTotal2, tTotal3, tTotal)
                End If
            End If

            If Not Is支払方法_対応 Then
                Exit For
            End If

        Next idx

    End Sub
    ''' <summary>
    ''' Adds one user row at top endOfTop, then a rule beneath it, and returns in endOfTop the
    ''' rule's top plus 10 so the next row or footer starts below it. Each column after the first
    ''' comes from CellCopy in the 右 direction; only the properties set in each block are changed
    ''' from what CellCopy returns.
    ''' </summary>
    Private Sub print_利用者請求一覧表_Detail(ByVal pdList As List(Of c印刷_Cell), ByVal seikyusyoData As cデータ_請求_利用者請求書, ByVal printWidth As Integer, ByVal riyosyaCnt As Integer, ByRef endOfTop As Integer)

        Dim grayBorder(0) As String
        Dim paleGray As Color = Color.FromArgb(&HD4, &HD4, &HD4)
        Dim left As Integer = 50
        Dim y As Integer = endOfTop

        Dim cell As New c印刷_Cell
        pdList.Add(cell)

        '　No -------------------------------
        With cell
            ' "##,###" gives thousands grouping, for example 1,234. Because the caller's ss is at
            ' least 0, the value formatted is at least 1.
            .Text1 = "" & Format(riyosyaCnt + 1, "##,###")
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .left = left
            .top = y
            .width = 70
            .height = 37
        End With

        '　利用者氏名 ----------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .NoFrame = True
            .width = 450
            .left = .left + 30
            ' Names longer than 8 characters are cut to their first 8. Len and Mid count
            ' characters, so full-width names are cut at 8 glyphs.
            If Len(seikyusyoData.氏名) > 8 Then
                .Text1 = Mid(seikyusyoData.氏名, 1, 8)
            Else
                .Text1 = seikyusyoData.氏名
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
        End With

        '保険者・被保険者番号 -------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .Text1 = seikyusyoData.保険者番号 & "・" & seikyusyoData.被保険者番号
            .width = 100
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　保険請求分 ----------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            ' Moved 50 left of where CellCopy placed it; the header shifts its 保険対象分 heading by
            ' the same amount.
            .left = .left - 50
            .Text1 = Format(seikyusyoData.合計_利用者負担額_保険請求分, "#,###,##0") & "円"
            .width = 250
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　保険外請求分 --------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .Text1 = Format(seikyusyoData.合計_利用者負担額_全額自費分 + seikyusyoData.合計_利用者_保険外課金分, "#,###,##0") & "円"
        End With

        '　付帯サービス分 ------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            ' Widths here are relative to the cell they are copied from. If CellCopy carries over
            ' the 250 set on 保険請求分, 付帯サービス becomes 220 and 請求額 280.
            .width = .width - 30
            .Text1 = Format(seikyusyoData.合計_利用者_付帯サービス, "#,###,##0") & "円"
        End With

        '　請求額 --------------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = .width + 60
            .Text1 = Format(seikyusyoData.合計_請求額, "#,###,##0") & "円"
        End With

        '========================================================================================
        '罫線
        '========================================================================================
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        ' The rule is a zero-height cell with AttrLine set, spanning printWidth - 50 from the left
        ' margin (1600 for Exec's 1650). It is moved down by its own height from where CellCopy
        ' put it.
        With cell
            .NoFrame = True
            .AttrLine = True
            .BackColor = Color.FromArgb(&H0, &H0, &H1)
            .left = left
            .width = printWidth - 50
            .top = .top + .height
            y = .top
            .height = 0
        End With
        ' height is 0 at this point, so the next row begins 10 below the rule.
        endOfTop = y + cell.height + 10
    End Sub
    ''' <summary>
    ''' Same row as print_利用者請求一覧表_Detail, built on the wider grid used from 201910. It starts at
    ''' left 10, sets absolute widths, and adds a 消費税額 column between 付帯サービス and 請求額.
    ''' </summary>
    Private Sub print_利用者請求一覧表_Detail_201910(ByVal pdList As List(Of c印刷_Cell), ByVal seikyusyoData As cデータ_請求_利用者請求書, ByVal printWidth As Integer, ByVal riyosyaCnt As Integer, ByRef endOfTop As Integer)

        Dim grayBorder(0) As String
        Dim paleGray As Color = Color.FromArgb(&HD4, &HD4, &HD4)
        Dim tWidth, left As Integer

        ' Grid width is printWidth + 140, which is 1790 for Exec's 1650. The column widths
        ' 80+300+290+230+230+200+200+260 also total 1790, so the cells and the rule share both
        ' ends if each cell follows the previous one and keeps its width.
        tWidth = printWidth + 140
        left = 10
        Dim y As Integer = endOfTop

        Dim cell As New c印刷_Cell
        pdList.Add(cell)

        '　No -------------------------------
        With cell
            .Text1 = "" & Format(riyosyaCnt + 1, "##,### ")
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .left = left
            .top = y
            .width = 80
            .height = 37
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = 300
            If Len(seikyusyoData.氏名) > 8 Then
                .Text1 = Mid(seikyusyoData.氏名, 1, 8)
            Else
                .Text1 = seikyusyoData.氏名
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
        End With

        '保険者・被保険者番号 -------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = 290
            .Text1 = seikyusyoData.保険者番号 & "・" & seikyusyoData.被保険者番号
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　保険請求分 ----------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = 230
            .Text1 = Format(seikyusyoData.合計_利用者負担額_保険請求分, "#,###,##0") & "円"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　保険外請求分 --------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            ' .width = .width keeps the width inherited from the 保険請求分 cell, 230 if CellCopy
            ' carries it over.
            .width = .width
            .Text1 = Format(seikyusyoData.合計_利用者負担額_全額自費分 + seikyusyoData.合計_利用者_保険外課金分, "#,###,##0") & "円"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　付帯サービス分 ------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = 200
            .Text1 = Format(seikyusyoData.合計_利用者_付帯サービス, "#,###,##0") & "円"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            ' The tax cell likewise keeps the 付帯サービス width, 200 if it is carried over.
            .width = .width
            .Text1 = Format(seikyusyoData.合計_消費税額, "#,###,##0") & "円"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　請求額 --------------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = 260
            .Text1 = Format(seikyusyoData.合計_請求額, "#,###,##0") & "円"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '========================================================================================
        '罫線
        '========================================================================================
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        With cell
            .NoFrame = True
            .AttrLine = True
            .BackColor = Color.FromArgb(&H0, &H0, &H1)
            .left = left
            ' The rule spans the full tWidth, unlike the older layout's printWidth - 50.
            .width = tWidth
            .top = .top + .height
            y = .top
            .height = 0
        End With
        endOfTop = y + cell.height + 10
    End Sub
    ''' <summary>
    ''' Appends a total line below endOfTop: a 4-high filled bar, then a row with the label midasi
    ''' and four amounts. It advances endOfTop by 60. Worked through: with endOfTop 500, the bar
    ''' sits at 510–514, the row at 524 with height 30, and a following footer starts from 560; this
    ''' is how 小計 and 総合計 stack.
    ''' </summary>
    Private Sub print_利用者請求一覧表_Footer(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByRef endOfTop As Integer, ByVal midasi As String, _
                                              ByVal kingaku1 As Long, ByVal kingaku2 As Long, ByVal kingaku3 As Long, ByVal kingaku5 As Long)

        Dim grayBorder(0) As String
        Dim paleGray As Color = Color.FromArgb(&HD4, &HD4, &HD4)
        Dim left As Integer = 50
        ' Starting 30 above endOfTop and adding 40 below places the bar 10 under the last row's
        ' endOfTop.
        Dim y As Integer = endOfTop - 30

        Dim cell As New c印刷_Cell
        pdList.Add(cell)

        With cell
            .NoFrame = True
            .BackColor = Color.FromArgb(&H0, &H0, &H1)
            .left = left
            .top = y + 40
            .height = 4
            y = .top + .height + 10
            .width = printWidth - 50
        End With

        cell = New c印刷_Cell
        pdList.Add(cell)

        '　rei -------------------------------
        With cell
            ' Blank cell in the No column, so the label lines up past it.
            .Text1 = ""
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .left = left
            .top = y
            .width = 70
            .height = 30
        End With

        '　midasi ----------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .NoFrame = True
            ' The label cell is 550 wide and shifted 30, like the detail name cell, so it spans
            ' the name and number columns.
            .width = 550
            .left = .left + 30
            .Text1 = midasi
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　保険請求分 ----------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .left = .left - 50
            ' Bold is set once here; the later amount blocks do not reset it.
            .FontBold = True
            .Text1 = Format(kingaku1, "##,###,##0") & "円"
            .width = 250
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　保険外請求分 --------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .Text1 = Format(kingaku2, "##,###,##0") & "円"
        End With

        '　付帯サービス分 ------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = .width - 30
            .Text1 = Format(kingaku3, "##,###,##0") & "円"
        End With

        '　請求額 --------------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = .width + 60
            ' kingaku5 is the 請求額 total. Exec passes its group or grand 請求額 here because this
            ' layout has no tax amount.
            .Text1 = Format(kingaku5, "##,###,##0") & "円"
        End With


        ' Only a fixed step of 60 is returned, not the bar or row position, so consecutive footers
        ' sit exactly 60 apart.
        endOfTop = endOfTop + 60

    End Sub
    ''' <summary>
    ''' Wider-grid total line with five amounts; kingaku4 is the consumption tax. The bar spans
    ''' tWidth from left 10. The cells 80+590+230+230+200+200+260 total 1790 again, and the 590
    ''' label spans the detail row's name (300) and number (290) columns.
    ''' </summary>
    Private Sub print_利用者請求一覧表_Footer_201910(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByRef endOfTop As Integer, ByVal midasi As String, _
                                              ByVal kingaku1 As Long, ByVal kingaku2 As Long, ByVal kingaku3 As Long, ByVal kingaku4 As Long, ByVal kingaku5 As Long)

        Dim grayBorder(0) As String
        Dim paleGray As Color = Color.FromArgb(&HD4, &HD4, &HD4)
        Dim tWidth, left As Integer

        tWidth = printWidth + 140
        left = 10

        ' Same vertical arithmetic as the older footer: the bar sits 10 below endOfTop and the
        ' amount row 14 below the bar's top.
        Dim y As Integer = endOfTop - 30

        Dim cell As New c印刷_Cell
        pdList.Add(cell)

        With cell
            .NoFrame = True
            .BackColor = Color.FromArgb(&H0, &H0, &H1)
            .left = left
            .top = y + 40
            .height = 4
            y = .top + .height + 10
            .width = tWidth
        End With

        cell = New c印刷_Cell
        pdList.Add(cell)

        '　rei -------------------------------
        With cell
            .Text1 = ""
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .left = left
            .top = y
            .width = 80
            .height = 30
        End With

        '　midasi ----------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .NoFrame = True
            .width = 590
            .Text1 = midasi & " "
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　保険請求分 ----------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontBold = True
            .width = 230
            .Text1 = Format(kingaku1, "##,###,##0") & "円"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　保険外請求分 --------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = .width
            .Text1 = Format(kingaku2, "##,###,##0") & "円"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　付帯サービス分 ------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = 200
            .Text1 = Format(kingaku3, "##,###,##0") & "円"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = .width
            .Text1 = Format(kingaku4, "##,###,##0") & "円"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With
        '　請求額 --------------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = 260
            .Text1 = Format(kingaku5, "##,###,##0") & "円"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        endOfTop = endOfTop + 60

    End Sub
    ''' <summary>
    ''' Draws a page's top block and column headings, and returns in endOfTop the top for the first
    ''' detail row. y starts at 100, or 70 when grouping. The title and pale band sit at y+50, the
    ''' optional payment-method line adds 35, the headings sit 30 lower, and the closing bar sits 40
    ''' below the headings.
    ''' </summary>
    Private Sub print_利用者請求一覧表_Header(ByVal pdList As List(Of c印刷_Cell), ByVal shiharai As String, ByVal printWidth As Integer, ByRef endOfTop As Integer, ByVal PageNo As Integer, ByRef TaisyoNengetu As Date)

        Dim grayBorder(0) As String
        Dim paleGray As Color = Color.FromArgb(&HD4, &HD4, &HD4)
        Dim left As Integer = 50
        Dim y As Integer = 100
        ' Worked through without grouping: band at 150, headings at 180, bar at 220, endOfTop 250.
        ' With grouping: band at 120, payment line at 145, headings at 185, bar at 225, endOfTop
        ' 255.
        If Is支払方法_対応 Then y = 70

        Dim cell As New c印刷_Cell
        pdList.Add(cell)

        '　作成日 ----------------------
        With cell
            .Copies = 1
            .Text1 = "作成日："
            ' A null request date falls back to today; both are formatted as Japanese-era dates by
            ' 和暦YMD.
            If FCLib.mAdo.isNullDate(印刷_請求日) Then
                .Text1 += FCLib.fc.d日付関係.和暦YMD(FCLib.fc.d日付関係.当日(False), False)
            Else
                .Text1 += FCLib.fc.d日付関係.和暦YMD(印刷_請求日, False)
            End If
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .left = printWidth
            .top = y
            .width = 0
        End With

        '　タイトル --------------------
        cell = New c印刷_Cell
        pdList.Add(cell)

        With cell
            .Text1 = "利用者請求一覧表"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .FontBold = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .left = left + 0
            .top = y + 50
            ' The title is right-aligned within printWidth - 100 measured from the left margin.
            .width = printWidth - 100
        End With
        ' The month label and the page number are each copied downward from the cell before them
        ' with CellCopy, then given their own position and font.
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .FontBold = False
            .Text1 = "（ " & FCLib.fc.d日付関係.和暦YM(TaisyoNengetu, False) & "分 ）   "
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .left = left + 100
            .width = 0
        End With
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            ' "###" prints the page number without padding, so page 3 reads "3 ページ  ".
            .Text1 = "" & Format(PageNo, "###") & " ページ  "
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .left = printWidth
            .width = 0
        End With

        cell = New c印刷_Cell
        pdList.Add(cell)
        With cell
            .NoFrame = True
            ' Pale gray band. y is moved to its top, so the lines below are placed relative to the
            ' band rather than to the starting y.
            .BackColor = paleGray
            .left = left
            .top = y + 50
            y = .top
            .height = 20
            .width = printWidth - 50
        End With
        If Is支払方法_対応 Then
            ' Built by passing pdList to the constructor instead of calling Add.
            cell = New c印刷_Cell(pdList)
            With cell
                .NoFrame = True
                .left = left
                .top = y + 25
                .height = 30
                y = .top + 10
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = True
                ' An empty payment method prints as ＜無指定＞.
                .Text1 = "支払方法：" & IIf("" = shiharai, "＜無指定＞", shiharai)
            End With
        End If
        cell = New c印刷_Cell
        pdList.Add(cell)

        '　利用者氏名 ----------------------
        With cell
            .NoFrame = True
            ' Headings start 100 right of the margin, past the No column, which has no heading.
            .left = left + 100
            .top = y + 30
            y = .top
            .height = 40
            .width = 450
            .Text1 = "利用者氏名"
        End With

        '保険者・被保険者番号 -------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .Text1 = "保険者・被保険者番号"
            .width = 100
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　保険請求分 ----------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .left = .left - 50
            .Text1 = "保険対象分"
            .width = 250
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　保険外請求分 --------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .Text1 = "保険対象外"
        End With

        '　付帯サービス分 ------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = .width
            .Text1 = "付帯サービス"
        End With

        '　請求額 --------------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            ' 請求額 is 10 wider than the width copied from 付帯サービス, which itself keeps the inherited
            ' width.
            .width = .width + 10
            .Text1 = "請 求 額 "
        End With


        cell = New c印刷_Cell
        pdList.Add(cell)
        With cell
            .NoFrame = True
            .BackColor = Color.FromArgb(&H0, &H0, &H1)
            .left = left
            .top = y + 40
            .height = 4
            .width = printWidth - 50
        End With
        ' The first detail row starts 30 below the bar's top, for example 250 when the bar is at
        ' 220.
        endOfTop = cell.top + 30
    End Sub
    ''' <summary>
    ''' Same block as print_利用者請求一覧表_Header on the wider grid: x positions use tWidth = printWidth +
    ''' 140 and left 10, and a 消費税額 heading is added. The headings start at left + 80 = 90, right
    ''' after the 80-wide No column. Their widths 300+290+230+230+220+180+260 end at 1800, the
    ''' grid's right edge at 10 + 1790.
    ''' </summary>
    Private Sub print_利用者請求一覧表_Header_201910(ByVal pdList As List(Of c印刷_Cell), ByVal shiharai As String, ByVal printWidth As Integer, ByRef endOfTop As Integer, ByVal PageNo As Integer, ByRef TaisyoNengetu As Date)

        Dim grayBorder(0) As String
        Dim paleGray As Color = Color.FromArgb(&HD4, &HD4, &HD4)
        Dim tWidth, left As Integer
        Dim y As Integer = 100
        ' The 30 saved when grouping makes room for the payment-method line, so the vertical
        ' arithmetic matches the older header.
        If Is支払方法_対応 Then y = 70

        tWidth = printWidth + 140
        left = 10

        Dim cell As New c印刷_Cell
        pdList.Add(cell)

        '　作成日 ----------------------
        With cell
            .Copies = 1
            .Text1 = "作成日："
            If FCLib.mAdo.isNullDate(印刷_請求日) Then
                .Text1 += FCLib.fc.d日付関係.和暦YMD(FCLib.fc.d日付関係.当日(False), False)
            Else
                .Text1 += FCLib.fc.d日付関係.和暦YMD(印刷_請求日, False)
            End If
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            ' The date and page-number cells are anchored at x = tWidth, the wider grid's right
            ' side.
            .left = tWidth
            .top = y
            .width = 0
        End With

        '　タイトル --------------------
        cell = New c印刷_Cell
        pdList.Add(cell)

        With cell
            .Text1 = "利用者請求一覧表"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .FontBold = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .left = left + 0
            .top = y + 50
            .width = tWidth - 100
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .FontBold = False
            .Text1 = "（ " & FCLib.fc.d日付関係.和暦YM(TaisyoNengetu, False) & "分 ）   "
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .left = left + 100
            .width = 0
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "" & Format(PageNo, "###") & " ページ  "
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .left = tWidth
            .width = 0
        End With
        cell = New c印刷_Cell
        pdList.Add(cell)
        With cell
            .NoFrame = True
            .BackColor = paleGray
            .left = left
            .top = y + 50
            y = .top
            .height = 20
            .width = tWidth
        End With
        If Is支払方法_対応 Then
            cell = New c印刷_Cell(pdList)
            With cell
                .NoFrame = True
                .left = left
                .top = y + 25
                .height = 30
                y = .top + 10
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = True
                .Text1 = "支払方法：" & IIf("" = shiharai, "＜無指定＞", shiharai)
            End With
        End If

        cell = New c印刷_Cell
        pdList.Add(cell)

        '　利用者氏名 ----------------------
        With cell
            .NoFrame = True
            .left = left + 80
            .top = y + 30
            y = .top
            .height = 40
            .width = 300
            .Text1 = "利用者氏名"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
        End With

        '保険者・被保険者番号 -------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = 290
            .Text1 = "保険者・被保険者番号"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　保険請求分 ----------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = 230
            .Text1 = "保険対象分"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　保険外請求分 --------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = .width
            .Text1 = "保険対象外"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　付帯サービス分 ------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            ' The headings split this span as 220/180, while the detail row uses 200/200; both
            ' total 400.
            .width = 220
            .Text1 = "付帯サービス"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = 180
            .Text1 = "消費税額"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        '　請求額 --------------------------
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .width = 260
            .Text1 = "請 求 額 "
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        cell = New c印刷_Cell
        pdList.Add(cell)
        With cell
            .NoFrame = True
            .BackColor = Color.FromArgb(&H0, &H0, &H1)
            .left = left
            .top = y + 40
            .height = 4
            .width = tWidth
        End With
        ' Returns bar top + 30 as the first row's top, 250 or 255 as in the older header.
        endOfTop = cell.top + 30
    End Sub

End Class
