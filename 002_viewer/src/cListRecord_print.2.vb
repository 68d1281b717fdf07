' Builds the header area of a printed care-benefit statement as a list of positioned text cells:
' the form title, public-expense numbers, service month, insurer number, the insured-person block
' and the claiming-office block. One long routine walks left to right and top to bottom, placing
' each new cell relative to an earlier one with CellCopy in the directions right, down or same
' position. It keeps a few anchor cells (cd公費, c被保険者番号, c状態区分) so that the next row can start
' beneath or beside the right label. Which titles, care-level options and extra boxes appear
' depends on the record's exchange identifier, the service month and PropRes/PropIni settings. The
' routine adds every cell to the caller's pDataList and returns the bottom edge of the insured
' block through endOfTop.
Partial Public Class cListRecord
    ''' <summary>
    ''' Fills pDataList with the header cells for the record yd and sets endOfTop to the bottom edge
    ''' of the 480-high insured-person column, which the caller receives through ByRef. Many
    ''' horizontal runs rely on fixed widths that add up, for example eight boxes of 70 under one
    ''' frame of 560. If one width changes, the widths beside it must change with it or the frames
    ''' will stop lining up.
    ''' </summary>
    Private Sub print様式2_3_4_5_6_7no3_8_9_基本情報(ByRef pDataList As List(Of c印刷_Cell), ByVal yd As cRecord, ByRef endOfTop As Integer)

        Dim sTitle As String = ""
        Dim sTitle2 As String = ""
        Dim sSubTitle As String = ""

        Dim vntTemp(0) As String
        Dim 日付始, 日付終 As DateTime
        Dim d生年月日 As DateTime
        Dim d年, d月, d日, d元号年 As String
        Dim T115 As cFC事業所データ.c事業所情報
        Dim c1 As c印刷_Cell
        Dim c被保険者番号 As c印刷_Cell
        Dim c元号 As c印刷_Cell
        Dim c状態区分 As c印刷_Cell
        Dim c要介護前 As c印刷_Cell
        Dim c有無 As c印刷_Cell
        Dim w生年月日幅 As Integer
        Dim w要介護幅 As Integer
        Dim wBRUSHCOLOR As Long
        Dim wX, wY As Short
        wBRUSHCOLOR = RGB(&HD4, &HD4, &HD4)
        ' wX and wY are the base offsets for the first cells on the page; most later cells take
        ' their place from an earlier cell and never read these two values.
        wX = 10
        wY = 30
        ' Each exchange identifier selects the form label (sTitle), the main heading (sTitle2) and
        ' the parenthesised service list (sSubTitle). When the matching PropRes flag is set, the
        ' heading is replaced by the certificate wording.
        Select Case yd._交換情報識別番号
            Case "7131"
                sTitle = "様式第二"
                If PropRes.Is様式二_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "居宅サービス・地域密着型サービス介護給付費明細書"
                End If
                sSubTitle = "(訪問介護・訪問入浴介護・訪問看護・訪問リハ・居宅療養管理指導・通所介護・通所リハ・福祉用具貸与・"
                ' On or after the date that Is平成24年以降 tests, one more service name is added to the
                ' sub-title of the 7131 form.
                If Is平成24年以降(yd._サービス提供年月) Then
                    sSubTitle += "定期巡回・随時対応型訪問介護看護・"
                End If
            Case "7132"
                sTitle = "様式第二の二 "
                If PropRes.Is様式二_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "介護予防サービス・地域密着型介護予防サービス介護給付費明細書"
                End If
                sSubTitle = "(介護予防訪問入浴介護・介護予防訪問看護・介護予防訪問リハ・介護予防居宅療養管理指導・"
            Case "71R1"
                sTitle = "様式第二の三 "
                If PropRes.Is様式二_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "介護予防・日常生活支援総合事業費明細書"
                End If
                sSubTitle = "(訪問型サービス費・通所型サービス費・その他の生活支援サービス費)"

            Case "7143"
                sTitle = "様式第三"
                If PropRes.Is様式三_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "居宅サービス介護給付費明細書"
                End If
                sSubTitle = "(短期入所生活介護)"
            Case "7144"
                sTitle = "様式第三の二"
                If PropRes.Is様式三_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "介護予防サービス介護給付費明細書"
                End If
                sSubTitle = "（介護予防短期入所生活介護）"
            Case "7155"
                sTitle = "様式第四"
                If PropRes.Is様式四_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "居宅サービス介護給付費明細書"
                End If
                sSubTitle = "(介護老人保健施設における短期入所療養介護)"
            Case "7156"
                sTitle = "様式第四の二"
                If PropRes.Is様式四_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "介護予防サービス介護給付費明細書"
                End If
                sSubTitle = "（介護老人保健施設における介護予防短期入所療養介護）"
            Case "7157"
                sTitle = "様式第四の三"
                If PropRes.Is様式四_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "居宅サービス介護給付費明細書"
                End If
                sSubTitle = "（介護医療院における短期入所療養介護）"
            Case "7158"
                sTitle = "様式第四の四"
                If PropRes.Is様式四_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "介護予防サービス介護給付費明細書"
                End If
                sSubTitle = "（介護医療院における介護予防短期入所療養介護）"
            Case "7171"
                sTitle = "様式第六"
                If PropRes.Is様式六_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "地域密着型サービス介護給付費明細書"
                End If
                sSubTitle = "(認知症対応型共同生活介護　（短期利用以外）)"
            Case "7172"
                sTitle = "様式第六の二"
                If PropRes.Is様式六_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "地域密着型介護予防サービス介護給付費明細書"
                End If
                sSubTitle = "(介護予防認知症対応型共同生活介護　（短期利用以外））"
            Case "7173"
                sTitle = "様式第六の三"
                If PropRes.Is様式六_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "居宅サービス・地域密着型サービス介護給付費明細書"
                End If
                ' 7173 starts from an empty sSubTitle, so += here acts as a plain assignment; the
                ' wording changes with the service month.
                If Is平成24年以降(yd._サービス提供年月) Then
                    sSubTitle += "（特定施設入居者生活介護　（短期利用以外）・地域密着型特定施設入居者生活介護　（短期利用以外））"
                Else
                    sSubTitle += "（特定施設入居者生活介護・地域密着型特定施設入居者生活介護）"
                End If
            Case "7174"
                sTitle = "様式第六の四"
                If PropRes.Is様式六_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "介護予防サービス介護給付費明細書"
                End If
                sSubTitle = "（介護予防特定施設入居者生活介護）"
            Case "7175"
                sTitle = "様式第六の五"
                If PropRes.Is様式六_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "地域密着型サービス介護給付費明細書"
                End If
                ' sSubTitle is still empty at this point, so appending gives the same result as
                ' assigning.
                sSubTitle += "（認知症対応型共同生活介護　（短期利用））"
            Case "7176"
                sTitle = "様式第六の六"
                If PropRes.Is様式六_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "地域密着型介護予防サービス介護給付費明細書"
                End If
                sSubTitle += "（介護予防認知症対応型共同生活介護　（短期利用））"
            Case "7177"
                sTitle = "様式第六の七"
                If PropRes.Is様式六_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "居宅サービス・地域密着型サービス介護給付費明細書"
                End If
                sSubTitle += "（特定施設入居者生活介護　（短期利用）・地域密着型特定施設入居者生活介護　（短期利用））"
            Case "8171"
                sTitle = "様式第七の三"
                If PropRes.Is様式七_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "介護予防・日常生活支援総合事業費明細書"
                End If
                sSubTitle += "（介護予防ケアマネジメント費）"
            Case "7183"
                sTitle = "様式第八"
                If PropRes.Is様式八_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "施設サービス等・地域密着型サービス介護給付費明細書"
                End If
                sSubTitle = "（介護福祉サービス・地域密着型介護老人福祉施設入所者生活介護）"
            Case "7194", "7195"
                sTitle = "様式第九"
                If PropRes.Is様式九_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "施設サービス等介護給付費明細書"
                End If
                sSubTitle = "（介護保健施設サービス）"
            Case "7196"
                sTitle = "様式第九の二"
                If PropRes.Is様式九_証明書 Then
                    sTitle2 = "サービス提供証明書"
                Else
                    sTitle2 = "施設サービス等介護給付費明細書"
                End If
                sSubTitle = "（介護医療院サービス）"

            ' An identifier that matches no case leaves all three strings empty, so only the
            ' suffix added below is printed as the title.
            Case Else

        End Select
        ' Adds the fixed suffix to the form label. For 7131 sTitle is "様式第二", which becomes " 様式第二
        ' (附則第二条関係)", with a leading space.
        sTitle = "" + sTitle + " " + "(附則第二条関係)"
        c1 = New c印刷_Cell
        pDataList.Add(c1)
        With c1
            .Text1 = sTitle
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            ' With the right-hand setting, the cell gets width 0 with its left edge at printWidth
            ' and right-aligned text, so the label ends at the page's right edge; otherwise it
            ' starts at wX.
            If PropIni.Print請求_様式番号位置_右 = True Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .left = printWidth
            Else
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .left = wX + 0

            End If
            .top = wY + 30
            .width = 0
        End With

        ' For these form kinds every cell placed after the title sits 70 units higher. The title
        ' cell has already taken its top from the old wY, so it does not move.
        If yd._交換情報識別番号 = num識別番号.様式四 OrElse _
         yd._交換情報識別番号 = num識別番号.様式九 OrElse _
         yd._交換情報識別番号 = num識別番号.様式九_平成24年以降 OrElse _
         yd._交換情報識別番号 = num識別番号.様式九の二 OrElse _
         yd._交換情報識別番号 = num識別番号.様式四の三 OrElse _
         yd._交換情報識別番号 = num識別番号.様式四の四 Then
            wY -= 70
        End If
        ' Main heading centred across the full print width, 60 below the title's top before any
        ' shift.
        c1 = New c印刷_Cell
        pDataList.Add(c1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 = sTitle2
            .Fontsize = 10
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .left = wX
            .top = wY + 120 - 30
            .height = 40
            .width = printWidth
        End With
        ' Parenthesised service list under the heading. 様式二 uses a smaller font because its list
        ' is the longest.
        c1 = New c印刷_Cell
        pDataList.Add(c1)
        With c1
            .Text1 = sSubTitle

            .FontName = "ＭＳ ゴシック"
            If yd._交換情報識別番号 = num識別番号.様式二 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .left = wX
            .top = wY + 180 - 30
            ' The sub-title line is 30 high from the 平成24年以降 service month on, and 40 before it;
            ' any continuation lines copied downward keep that height.
            If (Is平成24年以降(yd._サービス提供年月)) Then
                .height = 30
            Else
                .height = 40
            End If
            .width = printWidth
        End With

        ' Only the two 様式二 variants carry service lists long enough to need continuation lines, so
        ' extra cells are copied downward one line at a time.
        If yd._交換情報識別番号 = num識別番号.様式二 _
         Or yd._交換情報識別番号 = num識別番号.様式二の二 Then
            ' For 7131 the new line's text is appended to whatever the copied cell holds, while
            ' for 7132 it is assigned outright. After the date test, 7131 gets a third line.
            c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.下, 1)
            Select Case yd._交換情報識別番号
                Case "7131"
                    c1.Text1 += "夜間対応型訪問介護・地域密着型通所介護・認知症対応型通所介護・小規模多機能型居宅介護"
                    If Is平成24年以降(yd._サービス提供年月) Then
                        c1.height = 30
                        c1.Text1 += "(短期利用以外)・小規模多機能型居宅介護(短期利用)・"
                        c1.Fontsize = 7
                        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.下, 1)
                        c1.Text1 += "複合型サービス(看護小規模多機能型居宅介護・短期利用以外)・複合型サービス(看護小規模多機能型居宅介護・短期利用))"
                    Else
                        c1.Text1 += ")"
                        c1.Fontsize = 7

                    End If
                Case "7132"
                    c1.Text1 = "介護予防通所リハ・介護予防福祉用具貸与・介護予防認知症対応型通所介護・介護予防小規模多機能型居宅介護(短期利用以外)・"
                    c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.下, 1)
                    c1.Text1 = "介護予防小規模多機能型居宅介護(短期利用))"
            End Select


        End If


        ' Public-expense payer number row: a bold-framed label 250 wide by 70 high, then one thin
        ' box per digit.
        c1 = New c印刷_Cell
        pDataList.Add(c1)
        With c1

            .Text1 = "公費負担者番号"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FrameBold = 5
            .left = wX
            .top = wY + 250
            .height = 70
            .width = 250

        End With
        ' cd公費 is reused all through the method as the anchor label of the current row, so the
        ' next row can be copied downward from it. cd公費_copy is the bold outer frame drawn over a
        ' run of digit boxes.
        Dim cd公費, cd公費_copy As c印刷_Cell
        Dim d縦位置 As Integer
        Dim wstr As String
        cd公費 = c1
        ' The bold frame starts at the same place as the first digit box. Its width of 8 × 70 =
        ' 560 equals the eight boxes below, so it outlines them as one field.
        cd公費_copy = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With cd公費_copy

            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .width = .height * 8
        End With
        ' Each box gets the d縦位置-th character of the number. Mid returns an empty string past the
        ' end of a shorter number, so the boxes that are left print blank.
        For d縦位置 = 1 To 8
            c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
            With c1
                .width = .height
                .FrameBold = 1
                ' 公費識別フラグ chooses which of the three public-expense slots supplies the digits; any
                ' other value leaves this Select without assigning text.
                Select Case yd.公費識別フラグ
                    Case 1
                        .Text1 = Mid(yd.公費1_負担者番号, d縦位置, 1)

                    Case 2
                        .Text1 = Mid(yd.公費2_負担者番号, d縦位置, 1)

                    Case 3
                        .Text1 = Mid(yd.公費3_負担者番号, d縦位置, 1)
                End Select
            End With
        Next d縦位置

        ' The frame is added to the list after the digit boxes, so it comes later in pDataList
        ' than they do.
        pDataList.Add(cd公費_copy)



        ' The recipient number row is copied downward from the payer label, so it lines up under
        ' it at the same left edge.
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.下, 1)
        With c1

            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "公費受給者番号"


        End With
        cd公費_copy = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With cd公費_copy

            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            ' Seven digits at 70 each make 490, matching this frame's width of 7 × 70.
            .width = .height * 7
        End With
        For d縦位置 = 1 To 7
            c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
            With c1
                .width = .height
                .FrameBold = 1
                Select Case yd.公費識別フラグ
                    Case 1
                        .Text1 = Mid(yd.公費1_受給者番号, d縦位置, 1)
                    Case 2
                        .Text1 = Mid(yd.公費2_受給者番号, d縦位置, 1)
                    Case 3
                        .Text1 = Mid(yd.公費3_受給者番号, d縦位置, 1)
                End Select
            End With
        Next d縦位置

        pDataList.Add(cd公費_copy)


        Dim wYYYYMM As DateTime
        Dim d年月 As String
        ' Turns a "YYYYMM" service month into the first day of that month, so "200904" gives
        ' 2009/04/01. When the month is empty, wYYYYMM keeps its default value.
        If yd._サービス提供年月 <> "" Then
            d年 = Left(yd._サービス提供年月, 4)
            d月 = Mid(yd._サービス提供年月, 5, 2)
            wYYYYMM = CDate(d年 & "/" & d月 & "/01 00:00:00")
        End If


        c1 = New c印刷_Cell
        pDataList.Add(c1)
        With c1

            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FrameBold = 5
            .width = 140
            ' The service-month row is right-aligned. Era cell 140, five digit boxes of 70 (350)
            ' and the "月分" cell 120 add up to 610, so with left = printWidth − 610 the row ends
            ' exactly at printWidth.
            .left = printWidth - (.width + 350 + 120)
            .top = wY + 250

            .height = 70
            ' The era cell shows the first two characters of the Japanese-calendar year-month
            ' text.
            .Text1 = Mid(fc.d日付関係.和暦YM(wYYYYMM), 1, 2)
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター

        End With

        cd公費 = c1
        ' cd公費 now anchors this row, so the insurer-number row copied downward from it below lines
        ' up under the era cell.
        cd公費_copy = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With cd公費_copy

            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .width = .height * 2
        End With
        d年月 = Mid(fc.d日付関係.和暦YM_YearAsNumber(wYYYYMM), 3, 8)
        ' Five boxes: two for the year, one separator and two for the month. The three frames
        ' added next are 140, 70 and 140 wide, which group them as 2 + 1 + 2 boxes.
        For d縦位置 = 1 To 5
            c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
            With c1
                .width = .height
                .FrameBold = 1
                .Text1 = Mid(d年月, d縦位置, 1)

            End With

        Next d縦位置

        pDataList.Add(cd公費_copy)


        ' Each frame is copied to the right of the previous frame and then resized, so the year,
        ' separator and month frames line up back to back over the boxes.
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        With cd公費_copy
            .width = .height
        End With

        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        With cd公費_copy
            .width = .height * 2
        End With

        ' The "月分" cell follows the last frame. Its width of 120 is part of the 610 total that the
        ' row's left edge assumes.
        c1 = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1

            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .width = 120
            .Text1 = "月分"
        End With

        ' The insurer-number row sits under the era cell, 10 lower than a plain downward copy, and
        ' is 60 high. Its label width comes from DeltaXFor負担割合追加.
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.下, 1)

        With c1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .top = .top + 10
            .width = DeltaXFor負担割合追加
            .height = 60
            .Text1 = "保険者番号"
        End With

        cd公費_copy = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)

        With cd公費_copy

            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12

            ' Six boxes of 70 make 420, so this frame covers the whole insurer number.
            .width = 420
        End With

        ' Only the rightmost six characters of the insurer number are printed. A shorter value
        ' leaves the trailing boxes blank.
        wstr = Right(yd._証記載保険者番号, 6)
        For d縦位置 = 1 To 6
            c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)


            With c1
                .width = 70
                .FrameBold = 1
                .Text1 = Mid(wstr, d縦位置, 1)

            End With
        Next d縦位置

        pDataList.Add(cd公費_copy)

        ' Tall bold-framed column on the left that holds the vertical "被保険者" label. It is 480
        ' high, which matches the combined heights of the rows to its right (90 + 100 + 100 + 70 +
        ' 120).
        c1 = New c印刷_Cell
        pDataList.Add(c1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FrameBold = 5
            .width = 50
            .left = wX
            .top = wY + 400
            .height = 480
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With
        cd公費 = c1
        ' Bottom of the insured block, passed back to the caller. With wY = 30 the top is 430 and
        ' endOfTop is 910; after the 70 shift, wY is −40 and endOfTop is 840.
        endOfTop = c1.top + c1.height
        ' A frameless copy in the same place holds the vertical caption: four 40-high characters
        ' stacked downward, starting 100 below the column's top.
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c1
            .NoFrame = True
            .Text1 = "被"
            .top = .top + 100
            .height = 40
        End With
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.下, 1)
        c1.Text1 = "保"
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.下, 1)
        c1.Text1 = "険"
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.下, 1)
        c1.Text1 = "者"

        ' The insured-person rows start to the right of the tall column, not below the caption
        ' characters, because cd公費 still points at the column.
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .width = 150
            .height = 90
            .Text1 = "被保険者"
            .Text2 = "番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        c被保険者番号 = c1
        ' Ten boxes of 70 make 700, the width of this frame over the insured number.
        cd公費_copy = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = 700
        For d縦位置 = 1 To 10
            c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
            With c1
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .FrameBold = 1
                .width = 70
                .Text1 = Mid(yd._被保険者番号, d縦位置, 1)
            End With
        Next d縦位置

        ' Name row: the furigana line (40) and the name line (60) stacked to the right add up to
        ' the label's height of 100.
        c1 = c1.CellCopy(c被保険者番号, pDataList, en.印刷セル_コピー方向.下, 1)
        With c1
            .height = 100
            .Text1 = "(ﾌﾘｶﾞﾅ)"
            .Text2 = "氏名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cd公費 = c1
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .height = 40
            .width = 700
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .Text1 = yd._フリガナ
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.下, 1)
        With c1
            .height = 60
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = yd._被保険者氏名
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With

        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.下, 1)
        With c1
            .height = 100
            .Text1 = "生年月日"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cd公費 = c1
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .height = 45
            .width = 450
        End With
        ' Kept so that the 様式八 care-level cell can be made the same width (450) and leave room for
        ' the 旧措置 cells beside it.
        w生年月日幅 = c1.width
        ' The birth date is read as "YYYYMMDD". An empty value leaves d生年月日 at its default, which
        ' the isNullDate check below turns into a blank date. CDate throws if the pieces do not
        ' form a valid date.
        If "" <> yd.被保_生年月日 Then
            d年 = Left(yd.被保_生年月日, 4)
            d月 = Mid(yd.被保_生年月日, 5, 2)
            d日 = Mid(yd.被保_生年月日, 7, 2)
            d生年月日 = CDate(d年 & "/" & d月 & "/" & d日 & " 00:00:00")
        End If
        ' The era choices are frameless overlays on the 45-high upper half. Each number is ringed
        ' (WithCircle) when the era name of the birth date matches its label.
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c1
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .left = .left + 50
            .width = 0
            .Text1 = "１"
            If "明治" = Mid(fc.d日付関係.和暦YM(d生年月日), 1, 2) Then .WithCircle = 18
        End With
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 130
            .Text1 = ". 明治"
        End With
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .width = 0
            .Text1 = "２"
            If "大正" = Mid(fc.d日付関係.和暦YM(d生年月日), 1, 2) Then .WithCircle = 18
        End With
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 130
            .Text1 = ". 大正"
        End With
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .width = 0
            .Text1 = "３"
            If "昭和" = Mid(fc.d日付関係.和暦YM(d生年月日), 1, 2) Then .WithCircle = 18
        End With
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 110
            .Text1 = ". 昭和"
        End With

        ' Lower half of the birth-date cell: 45 lower and 55 high, so together with the upper half
        ' it fills the 100-high label row.
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .FrameBold = 5
            .top = .top + 45
            .height = 55
            .width = 450
        End With
        ' A same-position copy keeps the original frame outline. The base cell is then set to zero
        ' width so that the first box copied to the right starts at the row's left edge.
        cd公費_copy = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.同位置, 1)
        c1.width = 0
        ' The blank pattern has nine characters, so the printed layout is the same whether or not
        ' a date is present.
        If mAdo.isNullDate(d生年月日) Then
            d年月 = "  年  月  日"
        Else
            d年月 = Mid(fc.d日付関係.和暦YMD_YearAsNumber(d生年月日), 3, 9)
        End If
        ' One 50-wide box per character. For a nine-character date that is 9 × 50 = 450, the width
        ' of the cell above.
        For d縦位置 = 1 To Len(d年月)
            c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
            With c1
                .FrameBold = 1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .width = 50
                .Text1 = Mid(d年月, d縦位置, 1)
            End With
        Next d縦位置
        ' Bold frames of 100, 50, 100, 50, 100 and 50 (total 450) group the nine boxes as two
        ' digits, separator, two digits, separator, two digits, separator.
        cd公費_copy.width = 100
        pDataList.Add(cd公費_copy)
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = 50
        pDataList.Add(cd公費_copy)
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = 100
        pDataList.Add(cd公費_copy)
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = 50
        pDataList.Add(cd公費_copy)
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = 100
        pDataList.Add(cd公費_copy)
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = 50
        pDataList.Add(cd公費_copy)

        ' The gender cell sits 450 to the right of the lower date cell, which puts it past the
        ' date boxes in the same 55-high band.
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .FrameBold = 5
            .left = .left + 450
            .width = 50
            .Text1 = "性"
            .Text2 = "別"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .FrameBold = 5
            .width = 200
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With
        ' Frameless overlays for the two choices; the matching one is ringed when the gender code
        ' is "1" or "2".
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .left = .left + 30
            .width = 0
            .Text1 = "１"
            If yd.被保_性別コード = "1" Then .WithCircle = 20
        End With
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 80
            .Text1 = ". 男"
        End With
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .width = 15
            .Text1 = "２"
            If yd.被保_性別コード = "2" Then .WithCircle = 20
        End With
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 30
            .Text1 = ". 女"
        End With

        ' The care-level row label depends on the form: the forms listed here print "要支援" and all
        ' others print "要介護". 71R1 also adds "等" and uses a smaller font.
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.下, 1)
        With c1
            .height = 70
            Select Case yd._交換情報識別番号
                Case "7132", "71R1", "7144", "7156", "7158", "7172", "7174", "7176", "8171"
                    .Text1 = "要支援"
                Case Else
                    .Text1 = "要介護"
            End Select
            .Text2 = "状態区分"
            If "71R1" = yd._交換情報識別番号 Then
                .Text2 += "等"
                .Fontsize = 7
            End If
        End With
        cd公費 = c1
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .Fontsize = 8
            ' For 様式八 the value cell is narrowed to the birth-date width (450), so the 旧措置 cells
            ' below can go to its right; all other forms use 700.
            If yd._交換情報識別番号 = num識別番号.様式八 Then
                .width = w生年月日幅
            Else
                .width = 700
            End If
        End With
        c状態区分 = c1
        ' Each group of forms draws its own set of care-level choices as frameless overlays
        ' starting at c状態区分. The choice equal to 被保_要介護状態区分コード is ringed.
        Select Case yd._交換情報識別番号
            Case "71R1"
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With c1
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .NoFrame = True
                    .left = .left + 20
                    .width = 150
                    .Text1 = "事業対象者"
                    ' fc.ToInt turns the code into a number, so "6" and "06" both ring 事業対象者,
                    ' whereas the other choices compare the code as exact text.
                    If 6 = fc.ToInt(yd.被保_要介護状態区分コード) Then .WithCircle = 20
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .Text1 = "要支援１"
                    If "12" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .Text1 = "要支援２"
                    If "13" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
            Case "7132", "7172", "7174", "7176", "7144", "7156", "7158"
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With c1
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .NoFrame = True
                    .left = .left + 160
                    .width = 80
                    ' The two 六 variants named here offer only 要支援２; the other forms in this group
                    ' show 要支援１・要支援２.
                    If yd._交換情報識別番号 = num識別番号.様式六の二 OrElse yd._交換情報識別番号 = num識別番号.様式六の六 Then
                        .Text1 = "要支援２"
                        If "13" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                    Else
                        .Text1 = "要支援１"
                        If "12" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                    End If
                End With
                If yd._交換情報識別番号 <> num識別番号.様式六の二 AndAlso yd._交換情報識別番号 <> num識別番号.様式六の六 Then
                    c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                    With c1
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .width = 80
                        .Text1 = "・"
                    End With
                    c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                    With c1
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .Text1 = "要支援２"
                        If "13" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                    End With
                End If
                ' A code whose first character is "2" is shown as a framed box to the right, 20
                ' shorter and moved down 10 so that it sits inside the row. "要介護" is placed in
                ' front of the number chosen by the Select.
                If Mid(yd.被保_要介護状態区分コード, 1, 1) = "2" Then
                    c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                    With c1
                        .left = .left + 100
                        .height = .height - 20
                        .top = .top + 10
                        .NoFrame = False
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .width = 150
                        Select Case yd.被保_要介護状態区分コード
                            Case サービス番号_21_短期入所生活介護
                                .Text1 = "１"
                            Case "22"
                                .Text1 = "２"
                            Case "23"
                                .Text1 = "３"
                            Case サービス番号_24_介護予防短期入所生活介護
                                .Text1 = "４"
                            Case "25"
                                .Text1 = "５"
                        End Select
                        .Text1 = "要介護" & .Text1
                    End With
                End If
            Case "7131", "7171", "7173", "7175", "7143", "7155", "7157", "7194", "7195", "7196", "7177"
                ' 年月 here is a member of this class, not a field of yd. From 200904 on, the 経過的要介護
                ' choice is left out: a zero-width placeholder takes its place and the "要介護" label
                ' gets width 120 instead of 70.
                If Val(年月) >= 200904 Then
                    c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                    With c1
                        .NoFrame = True
                        .left = .left + 50
                        .width = 0
                    End With
                    w要介護幅 = 120
                Else
                    c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                    With c1
                        .FontName = "ＭＳ ゴシック"
                        .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                        .NoFrame = True
                        .left = .left + 20
                        .width = 180
                        .Fontsize = 7
                        ' For codes "12" and "13" this overlay's font is reduced to 6 and its
                        ' height is halved.
                        If "12" = yd.被保_要介護状態区分コード Or "13" = yd.被保_要介護状態区分コード Then
                            .Fontsize = 6
                            .height = .height / 2
                        End If
                        .Text1 = "経過的要介護"
                        If サービス番号_11_訪問介護 = yd.被保_要介護状態区分コード Then .WithCircle = 20
                    End With
                    c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                    With c1
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .width = 40
                        .Text1 = "・"
                    End With
                    w要介護幅 = 70
                End If
                ' c要介護前 keeps the cell that comes just before the "要介護" label in both branches.
                c要介護前 = c1
                ' Numbered choices 1 to 5, each 30 wide, separated by 40-wide "・" cells. Each
                ' number is ringed when the code matches.
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                    .width = w要介護幅
                    .Text1 = "要介護"
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 30
                    .Text1 = "１"
                    If サービス番号_21_短期入所生活介護 = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .left = .left
                    .width = 40
                    .Text1 = "・"
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 30
                    .Text1 = "２"
                    If "22" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .left = .left
                    .width = 40
                    .Text1 = "・"
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 30
                    .Text1 = "３"
                    If "23" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .left = .left
                    .width = 40
                    .Text1 = "・"
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 30
                    .Text1 = "４"
                    If サービス番号_24_介護予防短期入所生活介護 = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .left = .left
                    .width = 40
                    .Text1 = "・"
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 30
                    .Text1 = "５"
                    If "25" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
                ' When the code is "12", "13" or equal to サービス番号_11_訪問介護, a framed box is added
                ' after choice ５. The Select gives 要支援１ for "12" and 要支援２ for "13".
                If "12" = yd.被保_要介護状態区分コード Or "13" = yd.被保_要介護状態区分コード Or サービス番号_11_訪問介護 = yd.被保_要介護状態区分コード Then
                    c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                    With c1
                        .top += 10
                        .height -= 20
                        .left += 30
                        .NoFrame = False
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .width = 160
                        Select Case yd.被保_要介護状態区分コード
                            Case "12"
                                .Text1 = "要支援１"
                            Case "13"
                                .Text1 = "要支援２"
                        End Select
                    End With
                End If
            ' 様式八 shows only the five 要介護 numbers, with no 経過的 choice and no extra box.
            Case "7183"
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With c1
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 7
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                    .NoFrame = True
                    .left = .left + 20
                    .width = 80
                    .Text1 = "要介護"
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 40
                    .Text1 = "１"
                    If サービス番号_21_短期入所生活介護 = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .left = .left
                    .width = 40
                    .Text1 = "・"
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 30
                    .Text1 = "２"
                    If "22" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .left = .left
                    .width = 40
                    .Text1 = "・"
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 30
                    .Text1 = "３"
                    If "23" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .left = .left
                    .width = 40
                    .Text1 = "・"
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 30
                    .Text1 = "４"
                    If サービス番号_24_介護予防短期入所生活介護 = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .left = .left
                    .width = 40
                    .Text1 = "・"
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 30
                    .Text1 = "５"
                    If "25" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
            ' Same three choices as 71R1 but laid out with "・" separators; the first is ringed
            ' when fc.ToInt of the code equals 6.
            Case "8171"
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With c1
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .NoFrame = True
                    .left = .left + 160
                    .width = 80
                    .Text1 = "事業対象者"
                    If 6 = fc.ToInt(yd.被保_要介護状態区分コード) Then .WithCircle = 20
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 80
                    .Text1 = "・"
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .Text1 = "要支援１"
                    If "12" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 80
                    .Text1 = "・"
                End With
                c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
                With c1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .Text1 = "要支援２"
                    If "13" = yd.被保_要介護状態区分コード Then .WithCircle = 20
                End With
        End Select

        ' 様式八 only: a "旧措置 入所者特例" label goes in the space left beside the 450-wide care-level
        ' cell, followed by a 100-wide answer cell.
        If yd._交換情報識別番号 = num識別番号.様式八 Then
            c状態区分 = c状態区分.CellCopy(c状態区分, pDataList, en.印刷セル_コピー方向.右, 1)
            With c状態区分
                .Fontsize = 7
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "旧措置"
                .Text2 = "入所者特例"
                .width = 150
            End With
            c状態区分 = c状態区分.CellCopy(c状態区分, pDataList, en.印刷セル_コピー方向.右, 1)
            With c状態区分
                .width = 100
            End With
            c状態区分 = c状態区分.CellCopy(c状態区分, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With c状態区分
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .NoFrame = True
                ' The answer cell is split into two half-height rows, "1. 無" on top and "2. 有"
                ' below. The one matching 被保_旧措置入所者特例レコード is ringed.
                .height = .height / 2
                .width = 40
                .Text1 = "1."
                If yd.被保_旧措置入所者特例レコード = "1" Then .WithCircle = 20
            End With
            c有無 = c状態区分.CellCopy(c状態区分, pDataList, en.印刷セル_コピー方向.右, 1)
            With c有無
                .Text1 = "無"
            End With
            c状態区分 = c状態区分.CellCopy(c状態区分, pDataList, en.印刷セル_コピー方向.下, 1)
            With c状態区分
                .Text1 = "2."
                If yd.被保_旧措置入所者特例レコード = "2" Then .WithCircle = 20
            End With
            c有無 = c有無.CellCopy(c有無, pDataList, en.印刷セル_コピー方向.下, 1)
            With c有無
                .Text1 = "有"
            End With
        End If

        ' The certification-period label is 120 high, which covers the start-date row (70) and the
        ' end-date row (50) to its right.
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.下, 1)
        With c1
            .Text1 = "認定有効"
            .Text2 = "　期間　"
            .height = 120
        End With
        d元号年 = Nothing
        ' The start date is parsed the same way as the birth date. d元号年 is reset to Nothing first,
        ' so an empty start date rings neither era.
        If "" <> yd.被保_認定有効期間開始年月日 Then
            d年 = Left(yd.被保_認定有効期間開始年月日, 4)
            d月 = Mid(yd.被保_認定有効期間開始年月日, 5, 2)
            d日 = Mid(yd.被保_認定有効期間開始年月日, 7, 2)
            日付始 = CDate(d年 & "/" & d月 & "/" & d日 & " 00:00:00")
            d元号年 = fc.d日付関係.Get元号(日付始)
        End If
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FrameBold = 5
            .width = 98
            .height = 70
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With
        cd公費 = c1
        ' The era cell holds two half-height choices: 平成 on top and 令和 below. 70 \ 2 gives 35
        ' each, using integer division.
        c元号 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c元号
            .Fontsize = 7
            .NoFrame = True
            .width = 38
            .height = .height \ 2
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .Text1 = "１."
            If d元号年 = "平成" Then .WithCircle = 17
        End With
        With c元号.CellCopy(c元号, pDataList, en.印刷セル_コピー方向.右, 1)
            .width = 60
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "平成"
        End With
        c元号 = c元号.CellCopy(c元号, pDataList, en.印刷セル_コピー方向.下, 1)
        With c元号
            .Text1 = "２."
            If d元号年 = "令和" Then .WithCircle = 17
        End With
        c元号 = c元号.CellCopy(c元号, pDataList, en.印刷セル_コピー方向.右, 1)
        With c元号
            .width = 60
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "令和"
        End With
        ' Nine boxes of 56 make 504. The frames that follow alternate 112 and 56 by halving and
        ' doubling, 112/56/112/56/112/56, for the same total.
        cd公費_copy = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With cd公費_copy
            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = 112
        End With
        ' An empty or unparsed start date prints the nine-character blank pattern, so the boxes
        ' and frames still line up.
        If mAdo.isNullDate(日付始) Then
            d年月 = "  年  月  日"
        Else
            d年月 = Mid(fc.d日付関係.和暦YMD_YearAsNumber(日付始), 3, 9)
        End If
        For d縦位置 = 1 To 9
            c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
            With c1
                .width = 56
                .FrameBold = 1
                .Text1 = Mid(d年月, d縦位置, 1)
            End With
        Next d縦位置
        pDataList.Add(cd公費_copy)
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = cd公費_copy.width / 2
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = cd公費_copy.width * 2
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = cd公費_copy.width / 2
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = cd公費_copy.width * 2
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = cd公費_copy.width / 2
        ' "から" closes the start-date row, right after the last frame.
        c1 = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .width = 98
            .Text1 = "から"
        End With

        ' Parsed like the start date, except that no time part is added to the string.
        If "" <> yd.被保_認定有効期間終了年月日 Then
            d年 = Left(yd.被保_認定有効期間終了年月日, 4)
            d月 = Mid(yd.被保_認定有効期間終了年月日, 5, 2)
            d日 = Mid(yd.被保_認定有効期間終了年月日, 7, 2)
            日付終 = CDate(d年 & "/" & d月 & "/" & d日)
        End If
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.下, 1)
        With c1
            .FrameBold = 5
            .height = 50
            If mAdo.isNullDate(日付終) Then
                ' With no end date, the era label is taken from this class's 年月 (the service
                ' month) instead of being left blank.
                .Text1 = fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(年月))
            Else
                .Text1 = Mid(fc.d日付関係.和暦YM(日付終), 1, 2)
            End If
        End With
        cd公費 = c1
        cd公費_copy = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With cd公費_copy
            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = 112
        End With
        If mAdo.isNullDate(日付終) Then
            d年月 = "  年  月  日"
        Else
            d年月 = Mid(fc.d日付関係.和暦YMD_YearAsNumber(日付終), 3, 9)
        End If
        For d縦位置 = 1 To 9
            c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
            With c1
                .width = 56
                .FrameBold = 1
                .Text1 = Mid(d年月, d縦位置, 1)
            End With
        Next d縦位置
        pDataList.Add(cd公費_copy)
        ' Same halving and doubling frame pattern as the start row, giving 504 across nine 56-wide
        ' boxes.
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = cd公費_copy.width / 2
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = cd公費_copy.width * 2
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = cd公費_copy.width / 2
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = cd公費_copy.width * 2
        cd公費_copy = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = cd公費_copy.width / 2
        c1 = c1.CellCopy(cd公費_copy, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .width = 98
            .Text1 = "まで"
        End With

        ' The claiming-office column is copied from the insured-number label only to share its top
        ' edge; its left is then set explicitly.
        c1 = c1.CellCopy(c被保険者番号, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .height = 480
            .width = 70
            ' With wX = 10 the left edge is printWidth − 850. The 70 column plus the 130 label
            ' plus the 650 field make 850, so the block ends exactly at printWidth.
            .left = printWidth - wX - (780 + .width) + 10
        End With
        cd公費 = c1
        ' Vertical "請求事業者" caption: five 40-high characters starting 100 below the column's top,
        ' the same pattern as the insured column.
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c1
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .top = .top + 100
            .height = 40
            .Text1 = "請"
        End With
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.下, 1)
        c1.Text1 = "求"
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.下, 1)
        c1.Text1 = "事"
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.下, 1)
        c1.Text1 = "業"
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.下, 1)
        c1.Text1 = "者"
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .width = 130
            .height = 90
            .Text1 = "事業所"
            .Text2 = "番号　"
        End With
        cd公費 = c1
        cd公費_copy = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        cd公費_copy.width = 650
        ' Ten boxes of 65 make 650, the width of this frame over the office number.
        For d縦位置 = 1 To 10
            c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
            With c1
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .FrameBold = 1
                .width = 65
                .Text1 = Mid(yd._事業所番号, d縦位置, 1)
            End With
        Next d縦位置
        pDataList.Add(cd公費_copy)

        ' The office details come from the office number and this class's 交換情報識別番号, not yd's. The
        ' name, address and phone rows below all read from this one result.
        T115 = cFC事業所データ.Get事業所情報From事業所AndサービスAnd識別番号(yd._事業所番号, 交換情報識別番号)
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.下, 1)
        With c1
            .height = 80
            .Text1 = "事業所"
            .Text2 = "名称　"
        End With
        cd公費 = c1
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = 650
            ' The returned array's elements 1 and 2 fill the two name lines. ReDim Preserve to
            ' upper bound 3 makes sure those indices exist even if fewer lines come back, and it
            ' drops any element past index 3.
            vntTemp = m印刷処理.MakeSentence(T115.サービス別名称, 17, vbCrLf, False)
            ReDim Preserve vntTemp(3)
            .Text1 = vntTemp(1)
            .Text2 = vntTemp(2)
        End With
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.下, 1)
        With c1
            .height = 240
            .Text1 = "所在地"
        End With
        cd公費 = c1
        ' "〒" plus the postal code, printed one character per 50-wide box across nine boxes.
        ' Characters past the ninth are not printed, and missing ones leave blank boxes.
        d年月 = "〒" & T115.住所_郵便番号
        For d縦位置 = 1 To 9
            c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
            With c1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .width = 50
                .height = 60
                .Text1 = Mid(d年月, d縦位置, 1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
        Next d縦位置
        ' A filler cell stretches from the last postal box to printWidth so that the postal line
        ' reaches the page's right edge.
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .width = printWidth - .left
        End With
        ' The address text starts 60 below the row top, under the postal boxes, so it gets the
        ' remaining 240 − 60 = 180 of height for up to three lines from elements 1 to 3.
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .width = 650
            .top = .top + 60
            .height = .height - 60
            vntTemp = m印刷処理.MakeSentence(T115.住所, 19, vbCrLf, False)
            ReDim Preserve vntTemp(3)
            .Text1 = vntTemp(1)
            .Text2 = vntTemp(2)
            .Text3 = vntTemp(3)
        End With
        ' The last row of the office block: a 70-high contact row whose phone number follows a
        ' fixed prefix.
        c1 = c1.CellCopy(cd公費, pDataList, en.印刷セル_コピー方向.下, 1)
        With c1
            .height = 70
            .Text1 = "連絡先"
        End With
        cd公費 = c1
        c1 = c1.CellCopy(c1, pDataList, en.印刷セル_コピー方向.右, 1)
        With c1
            .width = 650
            .Text1 = "電話番号　" & T115.電話番号
        End With

    End Sub

End Class
