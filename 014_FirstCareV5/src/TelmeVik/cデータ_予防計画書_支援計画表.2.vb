' Builds the print layout of a prevention care plan's support plan table as lists of print cells,
' one list per printed sheet. The A3 routine and the first-half A4 routine turn each row's
' assessment and goal data into word-wrapped multi-line blocks; the A3 routine also adds the
' support-point data. Each routine pads every block in a row to the same line count, splits the
' rows into pages with ChangePageList, and then calls header, body and footer builders for each
' page. The A4 split runs the first-half builder before the second-half builder, so first-half
' sheets are appended to the shared list first. PrintPointFooter adds the policy and consent area
' on page 1 and a page-number footer on every page.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FCLib
Imports FCLib.fc.s文字関係
Partial Public Class cデータ_予防計画書_支援計画表
    Inherits cデータ_基本
    ''' <summary>
    ''' Appends footer cells to pdList. Only the first cell is positioned from FooterTop; every
    ''' later page-1 cell is made with CellCopy from an earlier one, so the whole block moves when
    ''' that first cell moves.
    ''' </summary>
    Private Sub PrintPointFooter(ByVal printType As Integer, _
                           ByVal PageNo As Integer, _
                           ByVal pdList As List(Of c印刷_Cell), _
                           ByVal kd1 As cデータ_予防計画書_基本情報1, _
                           ByRef FooterTop As Integer, _
                           ByVal printWidth As Integer)
        Dim row As Integer = 0
        Dim topAdd As Integer
        Dim headerText As String
        Dim pdXY As c印刷_Cell
        Dim textXY As c印刷_Cell
        Dim kPos As Integer
        Dim str() As String
        Dim SakuseibiData As String

        ' kPos sets only the top of the first header cell; the page footer further down uses fixed
        ' coordinates instead.
        kPos = FooterTop

        If PageNo = 1 Then
            '上下に罫線なしのヘッダー行を作る
            '直後に、罫線ありのヘッダー行を作る
            pdXY = New c印刷_Cell
            pdList.Add(pdXY)
            With pdXY
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = True 'Defaultは .FontBold = False
                .NoFrame = True
                .Text1 = "総合的な方針：生活不活発病の改善・予防のポイント"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .left = 480
                .top = kPos
                .height = 50
                .width = printWidth - 480
            End With
            ' The copy below the heading becomes the framed 180-high box for the policy text. Only
            ' NoFrame and height are changed afterward, so its other settings come from the copied
            ' heading.
            pdXY = pdXY.CellCopy(pdXY, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

            With pdXY
                .NoFrame = False
                .height = 180
            End With

            ' The policy text is wrapped at width 40, and the array is resized to indices 0 to 4.
            ' This lets str(1) to str(4) be read even when fewer lines come back. Lines past index
            ' 4 are dropped, and index 0 is never printed.
            str = MakeSentence(総合的な方針, 40, vbCrLf, False) : ReDim Preserve str(4)

            ' Creates the first text-line cell from the framed box. It is frameless, 9pt and 40
            ' high, and is nudged 10 down and 1 right. With four such lines, 10 + 4 × 40 = 170,
            ' which fits inside the 180-high box.
            textXY = pdXY.CellCopy(pdXY, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With textXY
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = str(1)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .top = .top + 10
                .left = .left + 1
                .height = 40
            End With
            ' Each further downward copy holds the next wrapped line, so str(2) to str(4) stack
            ' under str(1).
            textXY = textXY.CellCopy(textXY, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            textXY.Text1 = str(2)
            textXY = textXY.CellCopy(textXY, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            textXY.Text1 = str(3)
            textXY = textXY.CellCopy(textXY, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            textXY.Text1 = str(4)

            'ヘッダー2つ目
            pdXY = pdXY.CellCopy(pdXY, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With pdXY
                .Text1 = "計画に関する同意"
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                .NoFrame = True
                .height = 100
            End With

            ' A framed box 200 high below the consent heading. It holds the 100-high consent text
            ' and the 100-high signature line that follow.
            textXY = pdXY.CellCopy(pdXY, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With textXY
                .height = 200
                .NoFrame = False
            End With
            ' Per CellCopy's right direction, the consent sentence comes from the initial
            ' settings, is frameless and is aligned top-left.
            textXY = textXY.CellCopy(textXY, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With textXY
                .height = 100
                .NoFrame = True
                .Text1 = m初期値情報.予防サービス計画_支援計画表_利用者同意欄文章
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上
            End With
            ' The signature line is a downward copy of the consent text cell. It keeps that cell's
            ' alignment and adds an underline.
            textXY = textXY.CellCopy(textXY, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With textXY
                .WithUnderLine = 1
                ' The date and name fields are left blank with full-width spaces, and 30 spaces
                ' pad the gap before the seal mark.
                .Text1 = "　　　　年　　月　　日　　氏名" & Space(30) & "印　"
            End With
        End If


        '------------------------
        '以下必ず表示する行--------
        pdXY = New c印刷_Cell
        pdList.Add(pdXY)

        ' The footer uses fixed coordinates (left 1770, top 2730), independent of FooterTop and of
        ' whether page 1's block was drawn. Its text is right-aligned in a zero-width cell.
        With pdXY
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False 'Defaultは .FontBold = False

            .NoFrame = True
            .Text1 = "支援計画書"
            ' When draft printing is on, the draft marker is appended to Text1. Text2 is started
            ' with eight spaces before the page number is appended below.
            If PropIni_.Is予防サービス計画印刷_原案印刷 Then
                .Text1 &= "（原案）"
                .Text2 = Space(8)
            End If
            .Text1 &= "　３／３　□□■　"
            .Text2 &= "　　　　　　　　　　- " & PageNo & " -"
            ' The user name comes from the privacy-protection helper and is followed by the plan
            ' number.
            .Text3 = サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(kd1.FK_利用者) & " 様" & Space(2) & "No:" & kd1.計画書番号
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .left = 1770
            .width = 0
            .top = 2730
            .height = 50
        End With
    End Sub

    ''' <summary>
    ''' Order matters: all first-half sheets are appended to PrintDataListOfList before any
    ''' second-half sheets.
    ''' </summary>
    Public Sub PrintA4_二枚分割(ByVal printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), ByVal K1Data As cデータ_予防計画書_基本情報1)
        PrintA4Doulbe_First(printType, PrintDataListOfList, K1Data)
        PrintA4Doulbe_Second(printType, PrintDataListOfList, K1Data)
    End Sub

    ''' <summary>
    ''' Lays out the whole table on A3 so that the assessment, goal and support-point columns of
    ''' each row share one height. Both halves are drawn on the same sheet, and each sheet gets both
    ''' footers.
    ''' </summary>
    Public Sub PrintA3_各行を揃えて印刷(ByVal printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), ByVal K1Data As cデータ_予防計画書_基本情報1)
        Dim B As New c複数行
        Dim 行数 As Integer

        Dim ALL_List As New List(Of List(Of c複数行)) 'A4２枚分を同じ行で出力するためのリスト
        Dim 区域_第一単位List As List(Of List(Of c複数行)) 'A4用の複数行を格納するリスト

        Dim 印字サイズ1 As Integer
        Dim 印字サイズ2 As Integer
        Dim 印字サイズ3 As Integer
        Dim 印字サイズ4 As Integer
        Dim 印字サイズ5 As Integer
        Dim 印字サイズ6 As Integer
        Dim 印字サイズ7 As Integer
        Dim 印字サイズ8 As Integer
        Dim 印字サイズ9 As Integer
        Dim 印字サイズ10 As Integer
        Dim 印字サイズ11 As Integer
        Dim 印字サイズ12 As Integer
        Dim 印字サイズ13 As Integer

        Dim i As Integer
        Dim line_A4 As Integer
        Dim line_A3 As Integer
        Dim line_A3_2 As Integer

        Dim MAX_LINE As Integer
        Dim SheetNo As Integer

        Dim PageList As List(Of List(Of List(Of c複数行))) '1ページ分（A4：１枚分）の複数行を格納するリスト
        Dim 文字列2行 As c複数行

        Dim MaxLineArray(2) As Integer
        ' MAX_LINE becomes the length of the longest of the three row arrays. For example, lengths
        ' 3, 5 and 2 give 5.
        MaxLineArray(0) = _詳細_アセスメント行データ.Length
        MaxLineArray(1) = _詳細_目標行データ.Length
        MaxLineArray(2) = _詳細_ポイント行データ.Length
        MAX_LINE = 0
        For Each tempLine As Integer In MaxLineArray
            If MAX_LINE < tempLine Then MAX_LINE = tempLine
        Next
        '先詰めで出力。

        If PropIni.計画書_予防_支援計画フォント大 Then
            印字サイズ1 = 13
            印字サイズ2 = 10
            印字サイズ3 = 11
            印字サイズ4 = 8
            印字サイズ5 = 12
            印字サイズ6 = 9
            印字サイズ7 = 6
            印字サイズ8 = 6
            印字サイズ9 = 6

            印字サイズ10 = 6
            印字サイズ11 = 6
            印字サイズ12 = 6
            印字サイズ13 = 6
        Else
            印字サイズ1 = 20
            印字サイズ2 = 15
            印字サイズ3 = 17
            印字サイズ4 = 12
            印字サイズ5 = 18
            印字サイズ6 = 14
            印字サイズ7 = 10
            印字サイズ8 = 10
            印字サイズ9 = 10

            印字サイズ10 = 10
            印字サイズ11 = 9
            印字サイズ12 = 9
            印字サイズ13 = 9
        End If

        '総行数を確保
        ReDim Preserve _詳細_アセスメント行データ(MAX_LINE - 1)
        ' Together with the line above and below, all three arrays get MAX_LINE entries. Shorter
        ' arrays are extended with Nothing entries, which the loop renders as blank blocks.
        ReDim Preserve _詳細_目標行データ(MAX_LINE - 1)
        ReDim Preserve _詳細_ポイント行データ(MAX_LINE - 1)



        Dim 行追加数 As Integer

        ' Builds one row per index, as 13 blocks. The large-font setting selects narrower wrap
        ' widths (13, 10, …) than the normal setting (20, 15, …), and these are passed to
        ' MakeSentence for each column.
        For i = 0 To _詳細_アセスメント行データ.Length - 1
            Dim tempList As List(Of c複数行) = New List(Of c複数行)
            Dim LineSize(12) As Integer '項目ごとの文字行数 　実Array=0～12
            行追加数 = 0

            Dim A_電話 As cデータ_予防支援計画_アセスメント行 = _詳細_アセスメント行データ(i)
            'アセスメント行は４つの項目の印刷を１つのリストの中で行う
            If A_電話 IsNot Nothing Then
                B = New c複数行
                ' A long title gets no spacer line. With the normal width 20 the limit is (20 − 1)
                ' × 2 = 38 bytes, so a 40-byte title is followed directly by the assessment. A
                ' shorter title gets an extra blank line after it.
                If ByteLengthFromString(A_電話.アセスメント題名) > (印字サイズ1 - 1) * 2 Then
                    B.本文 = MakeSentence(vbCr & A_電話.アセスメント題名 & vbCrLf & A_電話.アセスメント, 印字サイズ1, vbCrLf, False)
                Else
                    B.本文 = MakeSentence(vbCr & A_電話.アセスメント題名 & vbCrLf & vbCrLf & A_電話.アセスメント, 印字サイズ1, vbCrLf, False)
                End If
                LineSize(0) = B.本文.Length
                tempList.Add(B)
                B = New c複数行
                B.本文 = MakeSentence(A_電話.意欲意向, 印字サイズ2, vbCrLf, False)
                LineSize(1) = B.本文.Length
                tempList.Add(B)
                Dim ari As String
                Dim nasi As String
                ' Exactly one box is filled for "有" or "無". Any other value leaves both boxes
                ' unchecked.
                If A_電話.課題_有無 = "有" Then ari = "■有" Else ari = "□有"
                If A_電話.課題_有無 = "無" Then nasi = "■無" Else nasi = "□無"
                B = New c複数行 'ここでは微妙にサイズが異なる。
                With B
                    .本文 = MakeSentence(Space(2) & ari & Space(4) & nasi & vbCrLf & A_電話.課題, 印字サイズ3, vbCrLf, False)
                    LineSize(2) = .本文.Length
                    tempList.Add(B)
                End With
            Else
                ' With no assessment row, three blank blocks of six lines each are added, since
                ' resizing to index 5 gives six elements. This keeps the column count and indices
                ' fixed.
                For ix As Integer = 0 To 2
                    B = New c複数行
                    ReDim Preserve B.本文(5)
                    LineSize(ix) = B.本文.Length
                    tempList.Add(B)
                Next
            End If
            ' Goal data fills columns 3 to 6: issue, concrete measures, intention and goal.
            Dim M_電話 As cデータ_予防支援計画_目標行 = _詳細_目標行データ(i)
            '目標行は、課題、具体策、意向（ストレングス）、目標（３つ）の6項目出力（６つに足らない場合、空行で補う)
            If M_電話 IsNot Nothing Then
                B = New c複数行
                B.本文 = MakeSentence(M_電話.課題, 印字サイズ4, vbCrLf, False)
                LineSize(3) = B.本文.Length
                tempList.Add(B)
                B = New c複数行
                B.本文 = MakeSentence(M_電話.具体策, 印字サイズ5, vbCrLf, False)
                LineSize(4) = B.本文.Length
                tempList.Add(B)
                B = New c複数行
                B.本文 = MakeSentence(M_電話.意向, 印字サイズ6, vbCrLf, False)
                LineSize(5) = B.本文.Length
                tempList.Add(B)

                B = New c複数行
                B.本文 = MakeSentence(M_電話.目標, 印字サイズ7, vbCrLf, False)
                LineSize(6) = B.本文.Length
                tempList.Add(B)
            Else
                For ix As Integer = 3 To 6
                    B = New c複数行
                    ReDim Preserve B.本文(5)
                    LineSize(ix) = B.本文.Length
                    tempList.Add(B)
                Next
            End If

            ' Support-point data fills columns 7 to 12: point, informal support, insurance
            ' service, service type, provider and period.
            Dim P_電話 As cデータ_予防支援計画_ポイント行 = _詳細_ポイント行データ(i)
            'ポイント行も課題、具体策、意向（ストレングス）、目標（３つ）の6項目出力（６つに足らない場合、空行で補う）
            If P_電話 IsNot Nothing Then
                B = New c複数行
                B.本文 = MakeSentence(P_電話.支援ポイント, 印字サイズ8, vbCrLf, False)
                LineSize(7) = B.本文.Length
                tempList.Add(B)
                B = New c複数行
                B.本文 = MakeSentence(P_電話.インフォーマル, 印字サイズ9, vbCrLf, False)
                LineSize(8) = B.本文.Length
                tempList.Add(B)
                B = New c複数行
                B.本文 = MakeSentence(P_電話.介護保険, 印字サイズ10, vbCrLf, False)
                LineSize(9) = B.本文.Length
                tempList.Add(B)

                B = New c複数行
                B.本文 = MakeSentence(P_電話.サービス種別, 印字サイズ11, vbCrLf, False)
                LineSize(10) = B.本文.Length
                tempList.Add(B)
                B = New c複数行
                B.本文 = MakeSentence(P_電話.事業所, 印字サイズ12, vbCrLf, False)
                LineSize(11) = B.本文.Length
                tempList.Add(B)
                B = New c複数行
                B.本文 = MakeSentence(P_電話.期間, 印字サイズ13, vbCrLf, False)
                LineSize(12) = B.本文.Length
                tempList.Add(B)
            Else
                For ix As Integer = 7 To 12
                    B = New c複数行
                    ReDim Preserve B.本文(5)
                    LineSize(ix) = B.本文.Length
                    tempList.Add(B)
                Next
            End If

            ' The row height is the tallest block's line count.
            For Each tempValue In LineSize
                If 行追加数 < tempValue Then 行追加数 = tempValue
            Next

            ' Any row height of 4 or less is raised to 6. For example, a row whose blocks have 2,
            ' 3 and 4 lines is printed 6 lines high.
            If 行追加数 <= 4 Then 行追加数 = 6 '4行以下ならスペースによる行なし文字数が被ってしまう。


            ' 行数 stores the last index, not the count. A height of 7 gives 6.
            For Each tempB In tempList
                tempB.行数 = 行追加数 - 1
            Next

            'とりあえず、スペースで中身を埋めておく。改頁が超後ろ決めの為。
            For Each tempB In tempList
                ' Every block in the row is resized to the row height. Shorter blocks get trailing
                ' Nothing lines, so all columns end on the same line.
                ReDim Preserve tempB.見出し(行追加数 - 1)
                ReDim Preserve tempB.本文(行追加数 - 1)
            Next
            ' Each ALL_List entry is one table row of 13 equal-height blocks.
            ALL_List.Add(tempList)

        Next

        '大量の印刷だから、ここでリスト内部の行を統一する。小さな改頁はいかんのよ
        '1ページ毎に分割する。
        If PropIni.計画書_予防_支援計画フォント大 Then
            ' The page limits passed to ChangePageList are 35 with the large font and 50
            ' otherwise, matching the denser wrapping.
            PageList = ChangePageList(ALL_List, 35, 35, True)
        Else
            PageList = ChangePageList(ALL_List, 50, 50, True)
        End If


        ' The printable width is narrowed to Short and passed as the record width to every header,
        ' body and footer builder.
        Dim ARecordSize As Short = PrintableSize.Width
        Dim PrintDataList As New List(Of c印刷_Cell)
        Dim nextStartX As Integer '文字列２行を印字するPositionX

        '---------------２枚分印刷-----------------
        行数 = 5
        SheetNo = 0
        ' Each page from ChangePageList becomes one new cell list and one printed sheet, numbered
        ' from 1.
        For Each P_LIST In PageList
            SheetNo += 1
            PrintDataList = New List(Of c印刷_Cell)
            ' The first-half header is built before the second-half header. nextStartX is passed
            ' to the second-half header and then reused by the second-half body and footer.
            Call PrintA4Doulbe_First_Header(printType, SheetNo, K1Data, PrintDataList, line_A3, line_A4, ARecordSize, nextStartX)
            Call PrintA4Doulbe_Second_Header(printType, SheetNo, K1Data, PrintDataList, line_A3_2, line_A4, ARecordSize, nextStartX)

            ' MaxLine is the 1-based position of the current row within this page.
            Dim MaxLine As Integer = 0
            For Each P_Row In P_LIST
                MaxLine += 1
                '罫線に囲まれた本文形態に整形
                Call PrintA4Doulbe_First_Body(printType, SheetNo, PrintDataList, line_A3, P_Row, MaxLine, ARecordSize)
                ' The second-half body receives 行数, which is fixed at 5 for every row and page.
                Call PrintA4Doulbe_Second_Body(printType, SheetNo, PrintDataList, line_A3_2, P_Row, MaxLine, ARecordSize, nextStartX, 行数) '行数は、ヘッダーと同じ
            Next
            ' Both footers are added on every A3 sheet, unlike the A4 first half, which adds its
            ' footer only on sheet 1.
            Call PrintA4Doulbe_First_Footer(printType, SheetNo, PrintDataList, K1Data, line_A4, ARecordSize)
            Call PrintA4Doulbe_Second_Footer(printType, SheetNo, PrintDataList, K1Data, line_A4, ARecordSize, nextStartX)
            PrintDataListOfList.Add(PrintDataList)
        Next
    End Sub


    ''' <summary>
    ''' Builds the first-half A4 sheets from the assessment and goal columns alone. The
    ''' support-point data is not read here.
    ''' </summary>
    Public Sub PrintA4Doulbe_First(ByVal printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), ByVal K1Data As cデータ_予防計画書_基本情報1)
        Dim B As New c複数行
        Dim LineMax As Integer

        Dim ALL_List As New List(Of List(Of c複数行)) 'A4２枚分を同じ行で出力するためのリスト
        Dim 区域_第一単位List As List(Of List(Of c複数行)) 'A4用の複数行を格納するリスト

        Dim 印字サイズ1 As Integer
        Dim 印字サイズ2 As Integer
        Dim 印字サイズ3 As Integer
        Dim 印字サイズ4 As Integer
        Dim 印字サイズ5 As Integer


        Dim i As Integer
        Dim line_A4 As Integer
        Dim line_A3 As Integer

        Dim MAX_LINE As Integer
        Dim SheetNo As Integer

        Dim PageList As List(Of List(Of List(Of c複数行))) '1ページ分（A4：１枚分）の複数行を格納するリスト
        Dim 文字列2行 As c複数行

        LineMax = 0
        ' Only the assessment and goal arrays are made equal in length, using the longer of the
        ' two. Missing entries become Nothing and print as blank blocks.
        If _詳細_アセスメント行データ.Length > _詳細_目標行データ.Length Then
            ReDim Preserve _詳細_目標行データ(_詳細_アセスメント行データ.Length - 1)
        ElseIf _詳細_アセスメント行データ.Length < _詳細_目標行データ.Length Then
            ReDim Preserve _詳細_アセスメント行データ(_詳細_目標行データ.Length - 1)
        End If

        '先詰めで出力。
        If PropIni.計画書_予防_支援計画フォント大 Then
            印字サイズ1 = 13
            印字サイズ2 = 10
            印字サイズ3 = 11
            印字サイズ4 = 8
            印字サイズ5 = 12
        Else
            印字サイズ1 = 20
            印字サイズ2 = 15
            印字サイズ3 = 17
            印字サイズ4 = 12
            印字サイズ5 = 18
        End If


        ' Each row has five blocks: three assessment and two goal columns. They are padded and
        ' height-equalized with the same rules as the A3 routine.
        For i = 0 To _詳細_アセスメント行データ.Length - 1
            Dim tempList As List(Of c複数行) = New List(Of c複数行)
            Dim LineSize(4) As Integer '項目ごとの文字行数 　実Array=0～4
            LineMax = 0
            Dim A_電話 As cデータ_予防支援計画_アセスメント行 = _詳細_アセスメント行データ(i)
            'アセスメント行は４つの項目の印刷を１つのリストの中で行う
            If A_電話 IsNot Nothing Then
                B = New c複数行
                If ByteLengthFromString(A_電話.アセスメント題名) > (印字サイズ1 - 1) * 2 Then
                    B.本文 = MakeSentence(vbCr & A_電話.アセスメント題名 & vbCrLf & A_電話.アセスメント, 印字サイズ1, vbCrLf, False)
                Else
                    B.本文 = MakeSentence(vbCr & A_電話.アセスメント題名 & vbCrLf & vbCrLf & A_電話.アセスメント, 印字サイズ1, vbCrLf, False)
                End If
                LineSize(0) = B.本文.Length
                tempList.Add(B)
                B = New c複数行
                B.本文 = MakeSentence(A_電話.意欲意向, 印字サイズ2, vbCrLf, False)
                LineSize(1) = B.本文.Length
                tempList.Add(B)
                Dim ari As String
                Dim nasi As String
                If A_電話.課題_有無 = "有" Then ari = "■有" Else ari = "□有"
                If A_電話.課題_有無 = "無" Then nasi = "■無" Else nasi = "□無"
                B = New c複数行 'ここでは微妙にサイズが異なる。
                With B
                    .本文 = MakeSentence(Space(2) & ari & Space(4) & nasi & vbCrLf & A_電話.課題, 印字サイズ3, vbCrLf, False)
                    LineSize(2) = .本文.Length
                    tempList.Add(B)
                End With
            Else
                For ix As Integer = 0 To 2
                    B = New c複数行
                    ReDim Preserve B.本文(5)
                    LineSize(ix) = B.本文.Length
                    tempList.Add(B)
                Next
            End If
            Dim M_電話 As cデータ_予防支援計画_目標行 = _詳細_目標行データ(i)
            '目標行は、課題、具体策、意向（ストレングス）、目標（３つ）の6項目出力（６つに足らない場合、空行で補う)
            If M_電話 IsNot Nothing Then
                B = New c複数行
                B.本文 = MakeSentence(M_電話.課題, 印字サイズ4, vbCrLf, False)
                LineSize(3) = B.本文.Length
                tempList.Add(B)
                B = New c複数行
                B.本文 = MakeSentence(M_電話.具体策, 印字サイズ5, vbCrLf, False)
                LineSize(4) = B.本文.Length
                tempList.Add(B)
            Else
                For ix As Integer = 3 To 4
                    B = New c複数行
                    ReDim Preserve B.本文(5)
                    LineSize(ix) = B.本文.Length
                    tempList.Add(B)
                Next
            End If

            For Each tempValue In LineSize
                If LineMax < tempValue Then LineMax = tempValue
            Next

            ' Any row height of 4 or less is raised to 6, as in the A3 layout.
            If LineMax <= 4 Then LineMax = 6 '4行以下ならスペースによる行なし文字数が被ってしまう。

            For Each tempB In tempList
                tempB.行数 = LineMax - 1
            Next

            'とりあえず、スペースで中身を埋めておく。改頁が超後ろ決めの為。
            For Each tempB In tempList
                ' 見出し and 本文 are resized to LineMax, so all five blocks in the row have the same
                ' number of lines.
                ReDim Preserve tempB.見出し(LineMax - 1)
                ReDim Preserve tempB.本文(LineMax - 1)
            Next
            ALL_List.Add(tempList)

        Next

        '大量の印刷だから、ここでリスト内部の行を統一する。小さな改頁はいかんのよ
        '1ページ毎に分割する。
        If PropIni.計画書_予防_支援計画フォント大 Then
            ' Same page limits as the A3 layout: 35 rows with the large font and 50 otherwise.
            PageList = ChangePageList(ALL_List, 35, 35, True)
        Else
            PageList = ChangePageList(ALL_List, 50, 50, True)
        End If


        Dim ARecordSize As Short = PrintableSize.Width
        Dim PrintDataList As New List(Of c印刷_Cell)
        Dim nextStartX As Integer '文字列２行を印字するPositionX

        '---------------２枚分印刷-----------------
        SheetNo = 0
        For Each P_LIST In PageList
            SheetNo += 1
            PrintDataList = New List(Of c印刷_Cell)
            ' The start position is passed as 0 because this layout has no second half beside it.
            Call PrintA4Doulbe_First_Header(printType, SheetNo, K1Data, PrintDataList, line_A3, line_A4, ARecordSize, 0)
            Dim MaxLine As Integer = 0
            For Each P_Row In P_LIST
                MaxLine += 1
                '罫線に囲まれた本文形態に整形
                Call PrintA4Doulbe_First_Body(printType, SheetNo, PrintDataList, line_A3, P_Row, MaxLine, ARecordSize)
            Next

            ' Only the first sheet gets the first-half footer; later sheets end after their last
            ' body row.
            If SheetNo = 1 Then
                Call PrintA4Doulbe_First_Footer(printType, SheetNo, PrintDataList, K1Data, line_A4, ARecordSize)
            End If
            PrintDataListOfList.Add(PrintDataList)
        Next

    End Sub


End Class
