' Builds the printed cell list for one page of the benefit-detail listing (給付明細内容一覧) and maps
' care-level codes to labels. The header, detail and footer methods each append c印刷_Cell objects
' to the caller's pdList, placed by offsets from a left base of 100 and a top base of 50. The
' detail method shares lineCnt, personCnt and endOfTop with its caller by reference, so repeated
' calls continue from the record and vertical position where the previous page stopped. The footer
' takes endOfTop to place its closing rule and totals row just below the last detail row. The form
' number, category label and title month come from class members rather than from parameters.
Imports FCLib
Partial Public Class cListRecord
#Region "cListRecord.Print"
    ''' <summary>
    ''' Appends the page heading cells and the two-line column headings; its column left offsets are
    ''' paired with the left offsets used by the detail and footer rows.
    ''' </summary>
    Private Sub print様式2_3_4_一覧表_Header(ByVal pdList As List(Of c印刷_Cell), ByVal Nengetu As String, ByVal PageNo As Integer, ByVal printWidth As Integer)
        Dim maxHeight As Integer
        Dim br As c印刷_Cell
        Dim CellBase, cellSec, cellSub1 As c印刷_Cell
        Dim arrayTitles(0) As String
        Dim startLeft As Integer
        Dim startTop As Integer
        startLeft = 100
        startTop = 50
        '印刷ページ見出し
        CellBase = New c印刷_Cell
        pdList.Add(CellBase)
        With CellBase
            ' An identifier outside the nine listed values leaves Text1 unset, so the form-number
            ' cell prints with no text.
            Select Case 交換情報識別番号
                Case "7131"
                    .Text1 = "様式番号 ０２"
                Case "7132"
                    .Text1 = "様式番号 ０２の２"
                Case "71R1"
                    .Text1 = "様式番号 ０２の３"
                Case "7143"
                    .Text1 = "様式番号 ０３"
                Case "7144"
                    .Text1 = "様式番号 ０３の２"
                Case "7155"
                    .Text1 = "様式番号 ０４"
                Case "7156"
                    .Text1 = "様式番号 ０４の２"
                Case "7157"
                    .Text1 = "様式番号 ０４の３"
                Case "7158"
                    .Text1 = "様式番号 ０４の４"
            End Select
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = False
            .left = startLeft + 1500
            .top = startTop + 50
            .width = 0
        End With
        CellBase = New c印刷_Cell
        pdList.Add(CellBase)
        Dim pd確定日付 As Date
        With CellBase
            ' Builds a first-of-month date from the class member 年月, not from the Nengetu
            ' parameter. A six-character YYYYMM value becomes "YYYY/MM/01 00:00:00", because Mid
            ' from position 5 takes the two remaining characters. The implicit String-to-Date
            ' conversion throws InvalidCastException when 年月 cannot be read as a date.
            pd確定日付 = Mid(年月, 1, 4) + "/" + Mid(年月, 5, 6) + "/01 00:00:00"
            .Text1 = "給付明細内容一覧（" + Print対象年月_文字列設定(pd確定日付) + " 月分）"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 20
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            .left = startLeft + 0
            .top = startTop + 50
            .height = 0
            .width = 0
        End With
        CellBase = New c印刷_Cell
        pdList.Add(CellBase)
        With CellBase
            ' Each identifier pair gets one category label; any other identifier leaves the label
            ' empty. The 20 trailing spaces sit inside right-aligned text anchored at printWidth,
            ' so they push the visible label leftward from that edge.
            Select Case 交換情報識別番号
                Case "7131", "7132", "71R1"
                    .Text1 = "訪問通所" + Space(20)

                Case "7143", "7144"
                    .Text1 = "特養ショート" + Space(20)

                Case "7155", "7156"
                    .Text1 = "老健ショート" + Space(20)

                Case "7157", "7158"
                    .Text1 = "医療院ショート" + Space(20)

            End Select
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = printWidth
            .top = startTop + 50
            .height = 0
        End With
        '②）事業所番号  事業所名称
        cellSec = New c印刷_Cell
        pdList.Add(cellSec)
        With cellSec
            .NoFrame = True
            ' When the office number is the all-offices marker, Text1 stays unset and no office
            ' line appears.
            If 事業所番号 <> "全事業所分" Then .Text1 = 事業所番号 + " " + 事業所名称
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = 0
            .top = startTop + 5
            .height = 0
            .width = printWidth
        End With
        ' Copies the category-label cell, not cellSec, so the page number keeps that cell's right
        ' alignment and its anchor at printWidth; only the font and the text are changed. For
        ' example, PageNo 3 gives "P3 ".
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.同位置, 1)
        With CellBase
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .FontBold = False
            .Text1 = "P" & PageNo & " "
        End With
        'lines1
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.下, 1)
        '一覧表の欄見出し
        With CellBase
            ' The downward copy is repositioned explicitly: 20 lower than the copy's top, with the
            ' first heading column at 160. Every later heading sets its own left, so the
            ' right-copy offset never decides a column's position.
            .top = .top + 20
            .left = startLeft + 60
            .height = 70
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "保険者"
            .Text2 = "番号　"
            .width = 0
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .left = startLeft + 180
            .Text1 = "被保険"
            .Text2 = "者番号"
        End With
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .left = startLeft + 350
            .Text1 = "　"
            .Text2 = "氏名"
        End With
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .left = startLeft + 570 - 20
            .Text1 = "単位数"
            .Text2 = "　点数"
        End With
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .left = startLeft + 740 - 40
            .Text1 = "　"
            .Text2 = "費用合計"
        End With
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            ' The burden-ratio heading is the only heading printed at size 7. The next cell sets 9
            ' again explicitly rather than relying on what the copy carries.
            .left = startLeft + 840
            .Fontsize = 7
            .Text1 = "利用者"
            .Text2 = "負担割合"
        End With
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .Fontsize = 9
            .left = startLeft + 940 + 10
            .Text1 = "利用者"
            .Text2 = "負担額"
        End With
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .left = startLeft + 1130
            .Text1 = "　　保険分　　　　　"
            .Text2 = "請求額　利用者負担額"
        End With
        ' Draws a thin horizontal line over the two insurance sub-columns, at the vertical middle
        ' of the 70-high heading plus 2, which is top + 37. It starts at the 保険分 heading's left,
        ' which is 1230, and spans 335.
        cellSec = New c印刷_Cell
        pdList.Add(cellSec)
        With cellSec
            .AttrLine = True
            .FrameBold = 1
            .left = CellBase.left
            .width = 335
            .top = CellBase.top + CellBase.height / 2 + 2
        End With
        ' Two zero-width, 10-high copies of the line form vertical ticks. The first sits at the
        ' line's left; the second is moved to left + width, which is 1230 + 335 = 1565. Together
        ' they close the bracket over the sub-columns.
        cellSub1 = CellBase.CellCopy(cellSec, pdList, en.印刷セル_コピー方向.同位置, 1)
        With cellSub1
            .width = 0
            .height = 10
        End With
        cellSub1 = CellBase.CellCopy(cellSub1, pdList, en.印刷セル_コピー方向.同位置, 1)
        cellSub1.left = cellSec.left + cellSec.width
        '⑤）公費分
        '以降　-----------------------
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .left = startLeft + 1470
            .Text1 = "　　　公費分"
            .Text2 = "請求額　本人負担額"
        End With
        ' Draws the same bracket over the public-expense sub-columns: from 1570 to 1570 + 310 =
        ' 1880, with ticks at both ends.
        cellSec = New c印刷_Cell
        pdList.Add(cellSec)
        With cellSec
            .AttrLine = True
            .FrameBold = 1
            .left = CellBase.left
            .width = 310
            .top = CellBase.top + CellBase.height / 2 + 2
        End With
        cellSub1 = CellBase.CellCopy(cellSec, pdList, en.印刷セル_コピー方向.同位置, 1)
        With cellSub1
            .width = 0
            .height = 10
        End With
        cellSub1 = CellBase.CellCopy(cellSub1, pdList, en.印刷セル_コピー方向.同位置, 1)
        cellSub1.left = cellSec.left + cellSec.width
        '⑥）サービスコード日数		限度額管理対象額	給付単位数（限度額管理＋限度額管理外）	
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .left = startLeft + 1780
            .Text1 = "サービス"
            .Text2 = "ｺｰﾄﾞ日数"
        End With
        '⑦）計画単位数
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .left = startLeft + 1930
            .Text1 = "　計画"
            .Text2 = "単位数"
        End With
        '⑧)　限度額管理		1			2			
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .left = startLeft + 2050
            .Text1 = "限度額管理単位数"
            .Text2 = "　対象　対象外"
        End With
        '⑨）給付単位数
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .left = startLeft + 2310
            .Text1 = "単位数"
            .Text2 = "　点数"
        End With
        '⑩	公費（「公１」相当）今回単位数		
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .left = startLeft + 2420
            .Text1 = "公費分"
            .Text2 = "単位数"
        End With
        '単価
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.右, 1)
        With CellBase
            .left = startLeft + 2530
            .Text1 = "単位数"
            .Text2 = "　単価"
        End With
        ' Closes the heading block with a heavy rule (FrameBold 8). It runs from x 100 to
        ' printWidth, so its width is printWidth − 100, and sits 10 below the position the
        ' downward copy gives.
        CellBase = CellBase.CellCopy(CellBase, pdList, en.印刷セル_コピー方向.下, 1)
        With CellBase
            .left = startLeft
            .width = printWidth - .left
            .top = .top + 10
            .height = 0
            .AttrLine = True
            .FrameBold = 8
        End With
    End Sub
    ''' <summary>
    ''' Prints at most 36 record rows per call, starting at i給付管理明細一覧(lineCnt). It leaves lineCnt on
    ''' the next unprinted record, personCnt on the last person number used, and endOfTop below the
    ''' last row. The loop also stops once lineCnt passes UBound, so a short final page ends early.
    ''' </summary>
    Private Sub print様式2_3_4_一覧表_Detail(ByVal pdList As List(Of c印刷_Cell) _
                             , ByVal i給付管理明細一覧() As Type様式2_3_4_一覧 _
                             , ByRef lineCnt As Integer _
                             , ByRef personCnt As Integer _
                             , ByVal printWidth As Integer _
                             , ByRef endOfTop As Integer)
        Dim arrayTitles(0) As String
        Dim startLeft As Integer
        Dim startTop As Integer
        Dim nextFlag As Boolean
        Dim lineKind As String
        Dim lineJushochiKu As String
        Dim lineSougouShicho As String
        Dim lineKubun As String
        Dim b As c印刷_Cell
        Dim isSetPersonNum As Boolean
        Dim isKeizokuInAPage As Boolean

        lineSougouShicho = ""

        lineJushochiKu = ""
        lineKind = ""
        lineKubun = ""
        isKeizokuInAPage = False

        startLeft = 100

        ' 36 is the fixed row capacity of one page. Any records that remain are left for the next
        ' call through the updated lineCnt.
        For lineCntInThisPage = 1 To 36
            isSetPersonNum = False
            '前段に継続している範囲の終りを表示する
            If lineCntInThisPage = 1 And lineCnt > 1 Then
                If Not i給付管理明細一覧(lineCnt).Is先頭行 Then
                    '継続している欄がある。
                    isKeizokuInAPage = True

                End If

            End If

            isSetPersonNum = i給付管理明細一覧(lineCnt).Is先頭行

            b = New c印刷_Cell
            pdList.Add(b)

            With b
                .NoFrame = True
                .left = startLeft + 45
                .width = 0
                .top = endOfTop
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                ' personCnt advances only on a person's first row. A continuation row repeats the
                ' current number without advancing it, and any other follow-on row leaves the
                ' number blank.
                If isSetPersonNum Then
                    personCnt = personCnt + 1
                    .Text1 = personCnt & " "
                Else
                    If isKeizokuInAPage Then
                        '前段に継続している範囲の終りを表示する
                        .Text1 = personCnt & " "
                    End If
                End If
            End With
            'S51 for0520
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)

            With b
                .left = startLeft + 60
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                ' The identifying columns (insurer, insured number, name) show on a person's first
                ' row and also on a continuation row at the top of a page. The amount columns that
                ' follow show only on first rows.
                If isSetPersonNum Or isKeizokuInAPage Then
                    ' Keeps only the last six characters of the insurer number.
                    .Text1 = Right(i給付管理明細一覧(lineCnt).保険者番号, 6)
                End If
            End With
            'S12、S13
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)

            With b
                .left = startLeft + 180
                If isSetPersonNum Or isKeizokuInAPage Then
                    .Text1 = i給付管理明細一覧(lineCnt).被保番号
                End If
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)

            With b
                .left = startLeft + 350
                If isSetPersonNum Or isKeizokuInAPage Then
                    ' Names longer than 8 characters are cut to their first 7. A name of exactly 8
                    ' characters prints in full.
                    If Len(i給付管理明細一覧(lineCnt).氏名) > 8 Then
                        .Text1 = Mid(i給付管理明細一覧(lineCnt).氏名, 1, 7)
                    Else
                        .Text1 = i給付管理明細一覧(lineCnt).氏名
                    End If
                End If
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)

            With b
                .left = startLeft + 630
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                If isSetPersonNum Then
                    .Text1 = Format(i給付管理明細一覧(lineCnt).単位数, "#,##0")
                End If
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .left = startLeft + 840 - 20
                If isSetPersonNum Then
                    .Text1 = "\" & Format(i給付管理明細一覧(lineCnt).費用合計, "#,###,##0")
                End If
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)

            With b
                .left = startLeft + 900
                If isSetPersonNum Then
                    ' Insured numbers starting with "H" show a ratio of 0. Any other number shows
                    ' (100 − benefit rate) / 10; for example, a rate of 90 gives "1" and a rate of
                    ' 70 gives "3".
                    If "H" = Mid(i給付管理明細一覧(lineCnt).被保番号, 1, 1) Then
                        .Text1 = "0"
                    Else
                        .Text1 = Format((100 - i給付管理明細一覧(lineCnt).保険給付率) / 10, "#0")
                    End If
                End If
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .left = startLeft + 1010 + 20 + 20
                If isSetPersonNum Then
                    .Text1 = "\" & Format(i給付管理明細一覧(lineCnt).利用者負担額, "#,###,##0")
                End If
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .left = startLeft + 1220
                If isSetPersonNum Then
                    .Text1 = "\" & Format(i給付管理明細一覧(lineCnt).保険請求額, "#,###,##0")
                End If
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .left = startLeft + 1390
                If isSetPersonNum Then
                    .Text1 = "\" & Format(i給付管理明細一覧(lineCnt).保険利用者負担額, "#,###,##0")
                End If
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .left = startLeft + 1550
                If isSetPersonNum Then
                    .Text1 = "\" & Format(i給付管理明細一覧(lineCnt).公費請求額, "#,###,##0")
                End If
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .left = startLeft + 1730
                If isSetPersonNum Then
                    .Text1 = "\" & Format(i給付管理明細一覧(lineCnt).公費本人負担額, "#,###,##0")
                End If
            End With
            'サービスコード    日数   。サービスコード　日数	       
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .left = startLeft + 1780
                ' The service type, days, planned units and the unit columns that follow print on
                ' every row, not only on a person's first row.
                .Text1 = i給付管理明細一覧(lineCnt).種類
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .left = startLeft + 1880 + 20
                .Text1 = Format(i給付管理明細一覧(lineCnt).日数, "#0")
            End With
            ''----------------------------------------------------------------------------------------------------

            ' 計画単位数 = 改定は備考があるから。この値は自己計算により結果が異なる場合があります。、給付明細書を元に表示
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .left = startLeft + 2010
                .Text1 = Format(i給付管理明細一覧(lineCnt).計画単位数, "#,###,##0")
            End With

            '計画単位数	限度額対象	限度額管理外	単位数

            Dim is限度額管理対象と計画単位数が異なる As Boolean
            is限度額管理対象と計画単位数が異なる = False

            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)

            With b
                .left = startLeft + 2010 + 60

                ' Compares planned units with units under limit management and prints ＞, ＜ or ＝.
                ' Only ＜, where the plan is below the limit-managed units, sets the flag that
                ' makes the next cell bold.
                If i給付管理明細一覧(lineCnt).計画単位数 > i給付管理明細一覧(lineCnt).限度内単位数 Then
                    .Text1 = "＞"
                ElseIf i給付管理明細一覧(lineCnt).計画単位数 < i給付管理明細一覧(lineCnt).限度内単位数 Then
                    .Text1 = "＜"
                    is限度額管理対象と計画単位数が異なる = True
                Else
                    .Text1 = "＝"
                End If
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)

            With b
                ' Bold is applied only when the flag is set; otherwise this cell keeps whatever
                ' font the copy carries. The following cell sets FontBold back to False explicitly
                ' so the emphasis stops at this one column.
                If is限度額管理対象と計画単位数が異なる Then
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    .FontBold = True
                End If
                .left = startLeft + 2150 + 20
                .Text1 = Format(i給付管理明細一覧(lineCnt).限度内単位数, "#,##0")
            End With

            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = False
                .left = startLeft + 2230 + 40
                .Text1 = Format(i給付管理明細一覧(lineCnt).限度外単位数, "#,##0")
            End With
            '(5)	給付単位数
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .left = startLeft + 2390 + 20
                .Text1 = Format(i給付管理明細一覧(lineCnt).給付単位数, "#,###,##0")
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .left = startLeft + 2510
                ' The "#,###" pattern prints zero as blank, unlike the neighbouring columns, whose
                ' patterns end in 0 and so print a 0.
                .Text1 = Format(i給付管理明細一覧(lineCnt).公費単位数, "#,###")
            End With
            b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.右, 1)
            With b
                .left = startLeft + 2620
                ' The unit price is held in hundredths and printed with two decimals; for example,
                ' 1072 prints as "10.72".
                .Text1 = Format(i給付管理明細一覧(lineCnt).単価 / 100, "00.00")
            End With

            '「単位数」

            endOfTop = endOfTop + b.height - 2

            ' endOfTop has already moved down by the row height minus 2. A separator is drawn only
            ' when the current row is a person's first row, 40 above the new endOfTop. For
            ' example, with the row top at 500 and height 40, endOfTop becomes 538, the line lands
            ' at 498 just above the row, and the next row starts at 543.
            Dim isボーダーライン設定 As Boolean
            isボーダーライン設定 = True

            ' At this point lineCnt has not yet been incremented. The line is therefore skipped
            ' only for follow-on rows of a person, or when the caller passed a lineCnt already
            ' beyond the array.
            If lineCnt <= UBound(i給付管理明細一覧) Then
                If Not isSetPersonNum Then
                    isボーダーライン設定 = False
                End If
            Else
                isボーダーライン設定 = False
            End If

            If isボーダーライン設定 Then
                b = b.CellCopy(b, pdList, en.印刷セル_コピー方向.下, 1)
                With b
                    .left = startLeft
                    .width = printWidth - .left
                    .top = endOfTop - 40
                    .height = 0
                    .AttrLine = True
                    .FrameBold = 1
                End With
            End If
            ' Adds 5 of spacing, making a row pitch of height + 3, and moves to the next record.
            ' Because the end-of-data exit below runs before the continuation flag is cleared, the
            ' flag's final value does not matter on the last page.
            endOfTop = endOfTop + 5
            lineCnt = lineCnt + 1

            If lineCnt > UBound(i給付管理明細一覧) Then
                Exit For
            End If
            isKeizokuInAPage = False

        Next

    End Sub
    ''' <summary>
    ''' Closes the listing with a heavy rule 20 below endOfTop. When kensu is positive it adds a
    ''' totals row 30 below endOfTop, using the single summary record i給付明細一覧; a zero or negative
    ''' count prints only the rule.
    ''' </summary>
    Private Sub print様式2_3_4_一覧表_Footer(ByVal pdList As List(Of c印刷_Cell) _
                             , ByVal kensu As Integer _
                             , ByVal i給付明細一覧 As Type様式2_3_4_一覧 _
                             , ByVal printWidth As Integer _
                             , ByVal endOfTop As Integer)


        Dim arrayTitles(0) As String
        Dim startLeft As Integer
        Dim startTop As Integer
        Dim br As c印刷_Cell
        startLeft = 100
        startTop = 50

        br = New c印刷_Cell
        pdList.Add(br)
        With br
            .left = startLeft
            .width = printWidth - .left
            .top = endOfTop + 20
            .height = 0
            .AttrLine = True
            .FrameBold = 8
        End With
        If kensu > 0 Then
            '「件」を出力
            br = New c印刷_Cell
            pdList.Add(br)
            With br
                .NoFrame = True
                .left = startLeft + 40
                .width = 0
                .top = endOfTop + 30
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                ' The count is right-aligned at x 140, and the "件" label is left-aligned from x
                ' 160, so together they read as one "n 件" phrase.
                .Text1 = kensu & " "
            End With
            br = br.CellCopy(br, pdList, en.印刷セル_コピー方向.右, 1)
            With br
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "件"
                .left = startLeft + 60
            End With
            br = br.CellCopy(br, pdList, en.印刷セル_コピー方向.右, 1)
            With br
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "合計"
                .left = startLeft + 400
            End With
            '月間単位数
            br = br.CellCopy(br, pdList, en.印刷セル_コピー方向.右, 1)
            ' Each total uses the same left offset as its detail column (630, 820, 1050, 1220,
            ' 1390, 1550, 1730, 2410), so the totals line up under the rows.
            With br
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = Format(i給付明細一覧.単位数, "#,###,##0")
                .left = startLeft + 630
            End With
            br = br.CellCopy(br, pdList, en.印刷セル_コピー方向.右, 1)
            With br
                .Text1 = "\" & Format(i給付明細一覧.費用合計, "#,###,##0")
                .left = startLeft + 840 - 20
            End With
            br = br.CellCopy(br, pdList, en.印刷セル_コピー方向.右, 1)
            With br
                .Text1 = "\" & Format(i給付明細一覧.利用者負担額, "#,###,##0")
                .left = startLeft + 1010 + 20 + 20
            End With
            br = br.CellCopy(br, pdList, en.印刷セル_コピー方向.右, 1)
            With br
                .Text1 = "\" & Format(i給付明細一覧.保険請求額, "#,###,##0")
                .left = startLeft + 1220
            End With
            br = br.CellCopy(br, pdList, en.印刷セル_コピー方向.右, 1)
            With br
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = True
                .Text1 = "\" & Format(i給付明細一覧.保険利用者負担額, "#,###,##0")
                .left = startLeft + 1390
            End With
            br = br.CellCopy(br, pdList, en.印刷セル_コピー方向.右, 1)
            With br
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = True
                .Text1 = "\" & Format(i給付明細一覧.公費請求額, "#,###,##0")
                .left = startLeft + 1550
            End With
            br = br.CellCopy(br, pdList, en.印刷セル_コピー方向.右, 1)
            With br
                .Text1 = "\" & Format(i給付明細一覧.公費本人負担額, "#,###,##0")
                .left = startLeft + 1730
            End With
            br = br.CellCopy(br, pdList, en.印刷セル_コピー方向.右, 1)
            ' Only the limit-managed out-of-scope total is printed in the limit columns, at 2270,
            ' the same left as the detail out-of-scope column. The in-scope column and the
            ' service, plan and public-expense unit columns have no total.
            With br
                .Text1 = Format(i給付明細一覧.合計_限度額管理単位数_対象外, "#,###,##0")
                .left = startLeft + 2270
            End With
            br = br.CellCopy(br, pdList, en.印刷セル_コピー方向.右, 1)
            With br
                .Text1 = Format(i給付明細一覧.給付単位数, "#,###,##0")
                .left = startLeft + 2390 + 20
            End With
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Converts a numeric care-level code to its Japanese label. Val reads the leading number, so
    ''' "21" and "021" both give 21 and return 要介護１. Text with no leading digits reads as 0, and any
    ''' unlisted number returns an empty string.
    ''' </summary>
    Public Function Get要介護度From区分コード(ByVal code As String) As String
        Dim valCode As Double
        valCode = Val(code)
        Select Case valCode
            Case 1
                Return "非該当"
            Case 2
                Return "経過的要介護"
            Case 6
                Return "事業対象者"
            Case 12
                Return "要支援１"
            Case 13
                Return "要支援２"
            Case 21
                Return "要介護１"
            Case 22
                Return "要介護２"
            Case 23
                Return "要介護３"
            Case 24
                Return "要介護４"
            Case 25
                Return "要介護５"
            Case Else
                Return ""
        End Select
    End Function
End Class
