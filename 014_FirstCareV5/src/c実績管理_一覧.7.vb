' Lays out printable pages of the results-status list as lists of c印刷_Cell objects placed by left,
' top, width and height. Header routines create one cell per column and hand each back by
' reference. Detail routines copy those column cells downward so each row sits under its heading,
' and they advance a shared top coordinate passed ByRef so the next row or footer starts beneath.
' The page builder runs header, a fixed number of detail rows, a frame and the footer for each
' page, stores each page's cells in m印刷処理.PrintDataListOfList, and opens a landscape preview.
' Columns and several texts change with FCLib.fc.Is居宅支援モード.
Partial Public Class c実績管理_一覧
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Fills one row of the per-user list. Each cell is copied from its column's header cell, so it
    ''' takes that column's left and width, and is then pinned to oTop. When personData is Nothing
    ''' the cells are still added, which gives an empty padding row. On return oTop is moved to the
    ''' bottom of the last cell, so consecutive calls stack rows.
    ''' </summary>
    Private Sub print利用者別一覧Detail(ByVal pdList As List(Of c印刷_Cell) _
                                , ByVal printWidth As Integer _
                                , ByVal personData As c一覧表示_データクラス _
                                , ByRef oTop As Integer _
                                , ByVal isBackColor As Boolean _
                                , ByRef oCellName As c印刷_Cell _
                                , ByRef oCellHiho As c印刷_Cell _
                                , ByRef oCellSinsei As c印刷_Cell _
                                , ByRef oCellYokaigodo As c印刷_Cell _
                                , ByRef oCellJotai As c印刷_Cell _
                                , ByRef oCellTanto As c印刷_Cell _
                                , ByRef oCellKosin As c印刷_Cell _
                                , ByRef oCellKeikakuTanniSu As c印刷_Cell _
                                , ByRef oCellRiyoTanniSu As c印刷_Cell _
                                , ByRef oCellKyufuTanniSu As c印刷_Cell _
                                , ByRef oCellJihiTanniSu As c印刷_Cell _
                                , ByRef oCellHokenFutan As c印刷_Cell _
                                , ByRef oCellKohiFutan As c印刷_Cell _
                                , ByRef oCellRiyosyaFutan As c印刷_Cell _
                                , ByRef oCellFutanWariai As c印刷_Cell)

        ' Light gray marks cells needing attention: a request type without "認定", a provisional
        ' plan, or a record outside billing.
        Dim bakColor As Color = Color.FromArgb(212, 212, 212)

        Dim cellWK As c印刷_Cell = Nothing

        ' The name is cut to 15 half-width characters so it stays inside its column.
        cellWK = oCellName.CellCopy(oCellName, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        cellWK.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上寄せ
        If personData IsNot Nothing Then
            cellWK.Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(personData.利用者キャッシュデータ.simei, 15, False)
        End If

        cellWK = cellWK.CellCopy(oCellHiho, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        If personData IsNot Nothing Then
            ' The insurer number and the insured number are joined with a middle dot into one
            ' cell.
            cellWK.Text1 = personData.被保険者証データ.HokensyaNo & "・" & personData.被保険者証データ.HihoNo
        End If

        cellWK = cellWK.CellCopy(oCellSinsei, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        If personData IsNot Nothing Then
            Dim typeStr As String = ""
            Dim sinseiBakColor As Color = Color.White
            ' Edit申請区分 returns the display text through its ByRef argument. Any type whose text
            ' does not contain "認定" is shaded gray.
            Me.Edit申請区分(personData.表示用_申請区分, typeStr, sinseiBakColor)
            cellWK.Text1 = typeStr
            If InStr(typeStr, "認定", CompareMethod.Binary) = 0 Then
                cellWK.BackColor = bakColor
            End If
        End If

        cellWK = cellWK.CellCopy(oCellYokaigodo, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        If personData IsNot Nothing Then
            ' The long label "事業対象者" is shortened to fit the narrow care-level column; other
            ' levels print unchanged.
            If personData.要介護度 = "事業対象者" Then
                cellWK.Text1 = "事業対象"
            Else
                cellWK.Text1 = personData.要介護度
            End If
        End If

        cellWK = cellWK.CellCopy(oCellFutanWariai, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        If personData IsNot Nothing Then
            ' PadLeft(2) lines up one-digit ratios with two-digit ones, e.g. "1" becomes " 1".
            cellWK.Text1 = personData.Dis負担割合.PadLeft(2)
        End If

        cellWK = cellWK.CellCopy(oCellJotai, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        If personData IsNot Nothing Then
            cellWK.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上寄せ
            cellWK.Text1 = personData.表示用_プラン状態
            ' In home-care support mode a "暫定" plan prints as "----" in gray. In the other mode, a
            ' record whose insurance card has IsTajigyosyo set is blanked with full-width spaces
            ' before the same check. In both modes a record outside billing gets " 外" appended and
            ' gray shading, so a provisional one prints "---- 外".
            If FCLib.fc.Is居宅支援モード = True Then
                If cellWK.Text1 = "暫定" Then
                    cellWK.Text1 = "----"
                    cellWK.BackColor = bakColor
                Else
                    cellWK.Text1 = "" & cellWK.Text1
                End If
                If personData.表示用_請求対象外 = True Then
                    cellWK.Text1 &= " 外"
                    cellWK.BackColor = bakColor
                End If
            Else
                If personData.被保険者証データ.IsTajigyosyo = True Then
                    cellWK.Text1 = "　　"
                ElseIf cellWK.Text1 = "暫定" Then
                    cellWK.Text1 = "----"
                    cellWK.BackColor = bakColor
                Else
                    cellWK.Text1 = "" & cellWK.Text1
                End If
                If personData.表示用_請求対象外 = True Then
                    cellWK.Text1 &= " 外"
                    cellWK.BackColor = bakColor
                End If
            End If
        End If

        cellWK = cellWK.CellCopy(oCellTanto, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        cellWK.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上寄せ
        If personData IsNot Nothing Then
            ' Home-care support mode shows the assigned staff member's surname. The other mode
            ' shows the support office's individual name, cut to 20 half-width characters.
            If FCLib.fc.Is居宅支援モード = True Then
                cellWK.Text1 = mCashManager.Get職員情報(personData.一覧表示用_担当者ID).Sei
            Else
                cellWK.Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(mCashManager.Get_サービス事業所情報_PK_Key(personData.表示用_FK_支援事業所).GetKobetuMeisyo(43), 20, False)
            End If
        End If

        ' The update-date column is laid out only in home-care support mode, so its header cell is
        ' used only there.
        If FCLib.fc.Is居宅支援モード = True Then
            cellWK = cellWK.CellCopy(oCellKosin, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
            cellWK.top = oTop
            If personData IsNot Nothing Then
                ' The update date prints as a Japanese-era month and day.
                cellWK.Text1 = FCLib.fc.d日付関係.__和暦MD_MyDate内部用(personData.表示用_更新日時, "", True)
            End If
        End If

        ' The plan/actual column is three cells stacked on one spot: plan units left-aligned, a
        ' comparison mark centered, and actual units right-aligned. Six leading spaces and
        ' Right(...,7) pad the plan figure to seven characters, e.g. 1234 → "1,234" → "  1,234". A
        ' zero plan formats as empty and becomes seven spaces.
        cellWK = cellWK.CellCopy(oCellRiyoTanniSu, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        If personData IsNot Nothing Then
            cellWK.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上寄せ
            cellWK.Text1 = Microsoft.VisualBasic.Right("      " & Format(personData.表示用_計画単位数, "###,###"), 7)
        End If

        ' This is a same-position overlay without a frame. The mark compares plan to actual: a
        ' plan of 1200 against an actual of 1000 gives ">".
        cellWK = cellWK.CellCopy(cellWK, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        cellWK.NoFrame = True
        If personData IsNot Nothing Then
            cellWK.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            If personData.表示用_計画単位数 > personData.表示用_利用単位数 Then
                cellWK.Text1 &= "> "
            ElseIf personData.表示用_計画単位数 < personData.表示用_利用単位数 Then
                cellWK.Text1 &= "< "
            Else
                cellWK.Text1 &= "= "
            End If
        End If

        ' The third overlay is right-aligned and adds the actual units, with a trailing space as
        ' margin from the border.
        cellWK = cellWK.CellCopy(cellWK, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        If personData IsNot Nothing Then
            cellWK.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
            cellWK.Text1 &= Format(personData.表示用_利用単位数, "###,###") & " "
        End If

        cellWK = cellWK.CellCopy(oCellKyufuTanniSu, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        If personData IsNot Nothing Then
            cellWK.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
            cellWK.Text1 = Format(personData.表示用_給付単位数, "###,###") & " "
        End If

        cellWK = cellWK.CellCopy(oCellJihiTanniSu, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        If personData IsNot Nothing Then
            cellWK.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
            cellWK.Text1 = Format(personData.表示用_自費単位数, "###,###") & " "
        End If

        ' Amounts print with a yen sign only when positive. Zero or negative leaves the cell
        ' blank, unlike the unit columns, which always get text.
        cellWK = cellWK.CellCopy(oCellHokenFutan, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        If personData IsNot Nothing Then
            cellWK.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
            If 0 < personData.表示用_保険負担額 Then
                cellWK.Text1 = "\" & Format(personData.表示用_保険負担額, "###,###") & " "
            End If
        End If

        cellWK = cellWK.CellCopy(oCellKohiFutan, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        If personData IsNot Nothing Then
            cellWK.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
            If 0 < personData.表示用_公費負担額 Then
                cellWK.Text1 = "\" & Format(personData.表示用_公費負担額, "###,###") & " "
            End If
        End If

        cellWK = cellWK.CellCopy(oCellRiyosyaFutan, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
        cellWK.top = oTop
        If personData IsNot Nothing Then
            cellWK.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
            If 0 < personData.表示用_利用者負担額 Then
                cellWK.Text1 = "\" & Format(personData.表示用_利用者負担額, "###,###") & " "
            End If
        End If

        ' The last cell placed sets the row bottom. Callers pass this back in as oTop for the next
        ' row.
        oTop = cellWK.top + cellWK.height

    End Sub

    ''' <summary>
    ''' Adds the page footer below oTop. Every page gets a centered "- n -" page number 140 below
    ''' the table. Only the page whose number equals maxPageSu also gets the printed count, the
    ''' grand totals (outside home-care support mode) and a note line.
    ''' </summary>
    Private Sub print利用者別一覧Footer(ByVal pdList As List(Of c印刷_Cell) _
                                , ByVal printWidth As Integer _
                                , ByRef oTop As Integer _
                                , ByVal pageNo As Integer _
                                , ByVal maxPageSu As Integer _
                                , ByRef oCellRiyoTanniSu As c印刷_Cell _
                                , ByRef oCellKyufuTanniSu As c印刷_Cell _
                                , ByRef oCellJihiTanniSu As c印刷_Cell _
                                , ByRef oCellHokenFutan As c印刷_Cell _
                                , ByRef oCellKohiFutan As c印刷_Cell _
                                , ByRef oCellRiyosyaFutan As c印刷_Cell)

        Dim cellWk As New c印刷_Cell
        pdList.Add(cellWk)

        With cellWk
            .NoFrame = True
            .left = 0
            .top = oTop + 140
            .width = printWidth
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = "- " & pageNo & " -"
        End With

        ' Positions on the last page, e.g. with oTop 1000: page number at 1140, count line at
        ' 1050, totals row at TwkTop 1020, note at 1090.
        If maxPageSu = pageNo Then
            Dim TwkTop As Integer = 0

            cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

            With cellWk
                .top -= 90
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上寄せ
                ' The count is the whole 表示データリスト, not the rows on this page.
                .Text1 = "印刷件数：" & 表示データリスト.Count & " 件"
                TwkTop = .top - 30
            End With

            If FCLib.fc.Is居宅支援モード = False Then

                ' Y copies of the column header cells keep each total under its column, but top is
                ' then forced to TwkTop. The label cell reuses the actual-units column, shifted
                ' 130 to the left.
                cellWk = cellWk.CellCopy(oCellRiyoTanniSu, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
                With cellWk
                    .NoFrame = True
                    .left -= 130
                    .top = TwkTop
                    .Text1 = "合計： "
                End With

                cellWk = cellWk.CellCopy(oCellRiyoTanniSu, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
                With cellWk
                    .NoFrame = True
                    .FontName = "ＭＳ Ｐゴシック"
                    .left -= 0
                    .top = TwkTop
                    ' Totals are read from the class's mTotal fields; nothing is summed here.
                    .Text1 = Format(mTotal利用単位数, "###,###") & " "
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
                End With

                cellWk = cellWk.CellCopy(oCellKyufuTanniSu, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
                With cellWk
                    .NoFrame = True
                    .FontName = "ＭＳ Ｐゴシック"
                    .left += 10
                    .top = TwkTop
                    .Text1 = Format(mTotal給付単位数, "###,###") & " "
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
                End With

                cellWk = cellWk.CellCopy(oCellJihiTanniSu, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
                With cellWk
                    .NoFrame = True
                    .FontName = "ＭＳ Ｐゴシック"
                    .top = TwkTop
                    .Text1 = Format(mTotal自費単位数, "###,###") & " "
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
                End With

                cellWk = cellWk.CellCopy(oCellHokenFutan, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
                With cellWk
                    .NoFrame = True
                    .FontName = "ＭＳ Ｐゴシック"
                    .top = TwkTop
                    ' As in the detail rows, money totals print only when positive.
                    If 0 < mTotal保険負担額 Then
                        .Text1 = "\" & Format(mTotal保険負担額, "###,###") & " "
                    End If
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
                End With

                cellWk = cellWk.CellCopy(oCellKohiFutan, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
                With cellWk
                    .NoFrame = True
                    .FontName = "ＭＳ Ｐゴシック"
                    .top = TwkTop
                    If 0 < mTotal公費負担額 Then
                        .Text1 = "\" & Format(mTotal公費負担額, "###,###") & " "
                    End If
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
                End With

                cellWk = cellWk.CellCopy(oCellRiyosyaFutan, pdList, FCLib.en.印刷セル_コピー方向.Y, 1)
                With cellWk
                    .NoFrame = True
                    .FontName = "ＭＳ Ｐゴシック"
                    .top = TwkTop
                    If 0 < mTotal利用者負担額 Then
                        .Text1 = "\" & Format(mTotal利用者負担額, "###,###") & " "
                    End If
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
                End With

            End If

            ' A fresh full-width cell is used so the note is not tied to any column.
            cellWk = New c印刷_Cell
            pdList.Add(cellWk)

            With cellWk
                .NoFrame = True
                .left = 0
                .top = TwkTop + 70
                .width = printWidth
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上寄せ
                ' Service type "99" selects the note text for services outside insurance.
                If Optionサービス種類 = "99" Then
                    .Text1 = str注意コメント保険外
                Else
                    .Text1 = str注意コメント
                End If

            End With

        End If

    End Sub


    ''' <summary>
    ''' Builds and previews the per-user/per-provider list. Rows print in pages of MAXROW. Each page
    ''' gets a header, exactly MAXROW rows (padded with empty rows after the data ends), a bold
    ''' outer frame and a footer.
    ''' </summary>
    Private Sub print利用者_事業者別一覧()

        Dim print As c印刷プレビュー

        Dim pdList As New List(Of c印刷_Cell)

        ' The page list is reset so pages from an earlier print are not shown again.
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim MAXROW As Integer = 30
        Dim printWidth As Integer = 2760

        Dim i表示中のカレント As Integer = 0

        With 表示データリスト

            Dim TwkTop As Integer = 0
            Dim SyoukeiTop As Integer = 0
            Dim TtlCount As Integer = 0
            Dim TtlT As Integer = 0
            Dim TtlG As Integer = 0
            Dim TtlK As Integer = 0
            Dim cellName As c印刷_Cell = Nothing
            Dim cellHiho As c印刷_Cell = Nothing
            Dim cellSinsei As c印刷_Cell = Nothing
            Dim cellyokaigodo As c印刷_Cell = Nothing
            Dim cellJotai As c印刷_Cell = Nothing
            Dim cellTanto As c印刷_Cell = Nothing
            Dim cellJigyosyo As c印刷_Cell = Nothing
            Dim cellJissi As c印刷_Cell = Nothing
            Dim cellSyurui As c印刷_Cell = Nothing
            Dim cellRiyoTanni As c印刷_Cell = Nothing
            Dim cellKyuhuTani As c印刷_Cell = Nothing
            Dim cellSeigenTani As c印刷_Cell = Nothing
            Dim cellJihiTani As c印刷_Cell = Nothing
            Dim cellJihiYusen As c印刷_Cell = Nothing
            Dim cellFutanWariai As c印刷_Cell = Nothing

            Dim LoopPrintCnt As Integer
            Dim CurY As Integer
            Dim PrintY As Integer

            Dim oldTopY As Integer
            Dim perPersonF As Boolean

            ' Ceiling division gives the page count: 61 rows → Fix(90/30) = 3 pages, and 60 rows →
            ' 2. An empty list gives 0 pages, so no page is built.
            LoopPrintCnt = CInt(Fix(CDbl(.Count + MAXROW - 1) / CDbl(MAXROW)))
            For CurY = 0 To LoopPrintCnt - 1

                ' The header sets TwkTop to the bottom of the header row and returns the column
                ' cells used to place this page's rows.
                print利用者_事業者別一覧Header(pdList, printWidth, TwkTop, cellName, cellHiho, cellSinsei, cellyokaigodo, cellJotai, cellTanto, cellJigyosyo, _
                                         cellJissi, cellSyurui, cellRiyoTanni, cellKyuhuTani, cellSeigenTani, cellJihiTani, cellJihiYusen, cellFutanWariai)
                ' The row start is kept both to detect the first row of a page and to size the
                ' frame.
                oldTopY = TwkTop
                For PrintY = 0 To MAXROW - 1

                    ' perPersonF is True only for a row that continues the same user as the row
                    ' before. It is False for each page's first row, because TwkTop has not moved
                    ' yet, and whenever 内部キー_FK_利用者 changes. The bound checks keep Item(i-1) and
                    ' Item(i) inside the list.
                    perPersonF = True

                    If oldTopY = TwkTop OrElse (0 < i表示中のカレント AndAlso i表示中のカレント < .Count AndAlso _
                        .Item(i表示中のカレント - 1).内部キー_FK_利用者 <> .Item(i表示中のカレント).内部キー_FK_利用者) Then
                        perPersonF = False
                    End If

                    If i表示中のカレント < .Count Then
                        ' Odd rows within the page get the alternate-shading flag.
                        print利用者_事業者別一覧Detail(pdList, printWidth, .Item(i表示中のカレント), TwkTop, perPersonF, (((PrintY Mod 2) = 1)), cellName, cellHiho, cellSinsei, cellyokaigodo, cellJotai, cellTanto, cellJigyosyo, _
                                             cellJissi, cellSyurui, cellRiyoTanni, cellKyuhuTani, cellSeigenTani, cellJihiTani, cellJihiYusen, cellFutanWariai)
                        i表示中のカレント += 1
                    Else
                        ' Past the end of the data, Nothing is passed so the page still fills all
                        ' MAXROW row slots.
                        print利用者_事業者別一覧Detail(pdList, printWidth, Nothing, TwkTop, perPersonF, (((PrintY Mod 2) = 1)), cellName, cellHiho, cellSinsei, cellyokaigodo, cellJotai, cellTanto, cellJigyosyo, _
                                             cellJissi, cellSyurui, cellRiyoTanni, cellKyuhuTani, cellSeigenTani, cellJihiTani, cellJihiYusen, cellFutanWariai)
                    End If

                Next

                ' A bold rectangle surrounds all rows of the page. It runs from the left of the
                ' name column to the right edge of the last column, and from the header bottom to
                ' the last row.
                pdList.Add(New c印刷_Cell)
                With pdList(pdList.Count - 1)
                    .FrameBold = 4 '実線(太)
                    .left = cellName.left
                    .width = (cellJihiYusen.left + cellJihiYusen.width) - cellName.left
                    .top = oldTopY
                    .height = TwkTop - oldTopY
                End With

                ' The page number is 1-based; passing LoopPrintCnt lets the footer recognize the
                ' last page.
                Call print利用者_事業者別一覧Footer(pdList, printWidth, TwkTop, CurY + 1, LoopPrintCnt, cellRiyoTanni, cellKyuhuTani, cellJihiTani, cellSeigenTani, cellJihiTani, cellJihiTani)

                ' Each page keeps its own cell list. A new list is started so the next page does
                ' not add to this one.
                m印刷処理.PrintDataListOfList.Add(pdList)
                pdList = New List(Of c印刷_Cell)

            Next

        End With

        ' Landscape preview of all built pages, from index 0 to the last.
        print = New c印刷プレビュー(FCLib.en.印刷_方向.横, "実績作成状況一覧表(利用者・事業者別)")
        print.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
    End Sub

    ''' <summary>
    ''' Lays out the title band and the column-header row. Each column cell is returned by reference
    ''' so detail rows can copy its position and width. oTop is set to the bottom of the header row.
    ''' </summary>
    Private Sub print利用者_事業者別一覧Header(ByVal pdList As List(Of c印刷_Cell) _
                                , ByVal printWidth As Integer _
                                , ByRef oTop As Integer _
                                , ByRef oCellName As c印刷_Cell _
                                , ByRef oCellHiho As c印刷_Cell _
                                , ByRef oCellSinsei As c印刷_Cell _
                                , ByRef oCellYokaigodo As c印刷_Cell _
                                , ByRef oCellJotai As c印刷_Cell _
                                , ByRef oCellTanto As c印刷_Cell _
                                , ByRef oCellJigyosyo As c印刷_Cell _
                                , ByRef oCellJissi As c印刷_Cell _
                                , ByRef oCellSyurui As c印刷_Cell _
                                , ByRef oCellRiyoTanniSu As c印刷_Cell _
                                , ByRef oCellKyufuTanniSu As c印刷_Cell _
                                , ByRef oCellSeigenTanniSu As c印刷_Cell _
                                , ByRef oCellJihiTanniSu As c印刷_Cell _
                                , ByRef oCellJihiYusen As c印刷_Cell _
                                , ByRef oCellFutanWariai As c印刷_Cell)

        Dim cellWk As c印刷_Cell = Nothing

        'タイトル
        cellWk = New c印刷_Cell
        pdList.Add(cellWk)

        ' The title spans the full print width at top 10 with height 80. The cells that follow
        ' overlay this band with different alignments.
        With cellWk
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 16
            .FontBold = True

            .top = 10
            .height = 80

            .width = printWidth
            .Text1 = "実績作成状況一覧表"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央寄せ
        End With

        'タイトル
        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With cellWk
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .FontBold = True

            ' The reference month prints in Japanese era on the left of the band.
            .Text1 = FCLib.fc.d日付関係.和暦YM(Me.Option基準年月, False) & "分"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上寄せ
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央寄せ
        End With

        ' cellA keeps the month cell so the print-date cell is copied from it, not from the staff
        ' cell shifted 450 to the right.
        Dim cellA As c印刷_Cell = cellWk
        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With cellWk
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False

            .left += 450

            Dim TantoStr As String = "(全員) "
            ' The staff label is set only in home-care support mode. It shows the selected staff
            ' member's name, or "(全員)" when no staff member is chosen.
            If FCLib.fc.Is居宅支援モード Then
                If "" <> Me.Option担当者 Then
                    TantoStr = mCashManager.Get職員情報(Me.Option担当者).氏名 & " "
                End If
                .Text1 = "担当：" & TantoStr
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上寄せ
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央寄せ
        End With

        'タイトル
        cellWk = cellWk.CellCopy(cellA, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With cellWk
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True

            ' Today's date prints in Japanese era, right-aligned in the same band.
            .Text1 = FCLib.fc.d日付関係.和暦YMD(FCLib.fc.d日付関係.当日(False), False) & " 印刷"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
        End With

        'タイトル
        cellA = cellWk
        ' The header row starts below the band, since top moves down by the band height (e.g. 10 +
        ' 80 = 90). Each header cell is 50 high.
        cellWk = cellWk.CellCopy(cellA, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With cellWk
            .NoFrame = False
            .FontBold = False

            .left = 0
            .top += .height

            .height = 50
            .width = 300
            .Text1 = "利用者名"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ

            oCellName = cellWk
        End With

        ' Each X copy starts a new column beside the previous one. The saved cell is what detail
        ' rows later copy downward.
        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            .width = 360
            .Text1 = "保・被保険者番号"
            oCellHiho = cellWk
        End With

        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            .width = 155
            .Text1 = "申請区分"
            oCellSinsei = cellWk
        End With

        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            .width = 155
            .Text1 = "要介護度"
            oCellYokaigodo = cellWk
        End With

        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            .width = 50
            .Text1 = "割"
            oCellFutanWariai = cellWk
        End With


        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            .width = 140
            .Text1 = "状態"
            oCellJotai = cellWk
        End With

        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            ' Only home-care support mode sets this column's width to 230 and gives it a heading.
            If FCLib.fc.Is居宅支援モード Then
                .width = 170
                .width += 60
                .Text1 = "担当者"
            End If
            oCellTanto = cellWk
        End With

        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            .width = 650
            .width += 100
            .Text1 = "事業所番号・事業所名"
            oCellJigyosyo = cellWk
        End With

        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            ' Narrow columns use a 6-point font and split the heading over Text1 and Text2.
            .width = 55
            .Fontsize = 6
            .Text1 = "実"
            .Text2 = "施"
            oCellJissi = cellWk
        End With

        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            .width = 55
            .Fontsize = 6
            .Text1 = "種"
            .Text2 = "類"
            oCellSyurui = cellWk
        End With

        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            .Fontsize = 9
            .width = 160
            .Text1 = "実績分"
            oCellRiyoTanniSu = cellWk
        End With

        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            .width = 160
            .Text1 = "国保請求"
            oCellKyufuTanniSu = cellWk
        End With

        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            .width = 160
            .Text1 = "超過分"
            oCellJihiTanniSu = cellWk
        End With

        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With cellWk
            .width = 45
            .Text1 = ""
            oCellJihiYusen = cellWk
        End With

        ' A bold frame is overlaid on the header row, from the name column to the last column.
        ' oTop becomes its bottom (e.g. 90 + 50 = 140), which is where the first detail row
        ' begins.
        cellWk = cellWk.CellCopy(cellWk, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With cellWk
            .left = oCellName.left
            .width = (oCellJihiYusen.left + oCellJihiYusen.width) - .left
            .FrameBold = 4 '実線(太)
            oTop = .top + .height
        End With

    End Sub


End Class
