' Builds the print cells for a home-visit nursing instruction document: the issuing-doctor and
' addressee block, the paginated "current condition" blocks and the medication block. Every method
' appends positioned c印刷_Cell objects to a cell list, chaining them with CellCopy so that each
' cell takes its place from the one before. Pagination depends on shared state: Int1ページ目書き込み行
' counts the rows already written on the current page, Page数 is the page index, and RefTop is the
' vertical cursor. When content spills onto a new page, the finished cell list is pushed onto
' m印刷処理.PrintDataListOfList and ThisBlockPdList, and a fresh list starts at top 200 with the row
' count reset. Int書き込み可能行数 reads that row count, so it must be called before the rows of a block
' are added.
Partial Public Class cデータ_提供サービス計画書_訪問看護指示書
    Inherits cデータ_基本

#Region "プロパティ"

#End Region

#Region "アセスメント)----------------------------------------------------------------------------"

#Region "アセスメント) 指示書欄"

    ''' <summary>
    ''' Lays out the block that closes the instruction: a closing sentence, a date line, the
    ''' doctor's institution, address, phone, fax and name with a seal mark, then the addressee
    ''' office name followed by " 殿". Each cell after the first is a CellCopy of the previous one,
    ''' so it inherits font, frame and size unless they are reset here. When the "do not print
    ''' issuer doctor info" option is set, the labels stay and the values are dropped.
    ''' </summary>
    Private Sub PrintShizisyo指示欄(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer, kd As cデータ_提供サービス計画書_基本情報_訪問看護)

        Dim i As Integer
        Dim pd As c印刷_Cell
        Dim str_主治医_病院名1 As String = 主治医_病院名1
        Dim str_主治医_病院名2 As String = 主治医_病院名2
        Dim str_主治医_医師名 As String = 主治医_医師名
        ' The postal code gets the 〒 mark here and is later joined to the rest of the address with
        ' a single space.
        Dim str_住所 As String = "〒" & 主治医住所_郵便番号
        Dim str_住所_都道府県 As String = 主治医住所_都道府県
        Dim str_住所_市区町村 As String = 主治医住所_市区町村
        Dim str_住所_どこかは別にわける As String = 主治医住所_その他

        Dim str_TEL As String = 主治医_TEL
        Dim str_FAX As String = 主治医_FAX

        pd = New c印刷_Cell
        pdList.Add(pd)

        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            ' Only the psychiatric instruction type gets the longer sentence that names designated
            ' home-visit nursing; every other type gets the short form.
            If _m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.精神指示書 Then
                .Text1 = "上記のとおり、指定訪問看護の実施を指示いたします。"
            Else
                .Text1 = "上記のとおり、指示いたします。"
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 0
            .top = RefTop + 50
            .height = 50
            .width = 1790
        End With

        ' The date line has blank year, month and day fields, and is placed at left 1200 with
        ' width 600, so it ends at 1800.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            .Text1 = "　　　　年　　月　　日"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .left = 1200
            .height = 50
            .width = 600
        End With

        ' The issuer block uses left 660 as its label column, and the rows below it all inherit
        ' that column.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "医療機関名 "
            .top = .top
            .left = 660
            .height = 45
            .width = 195
        End With
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = str_主治医_病院名1
            ' The suppression option blanks only the value cell; the label cell to its left is
            ' still printed.
            If FCLib.PropIni.訪問看護計画報告_指示書の発行元医師情報は印刷しない = True Then
                .Text1 = ""
            End If
            ' The font drops to 8 when 主治医_病院名2 is longer than 4 characters, although the cell
            ' shows 病院名1.
            If Len(str_主治医_病院名2) > 4 Then
                '1行では、入りきらないから
                .FontSet(8, "ＭＳ ゴシック", False, False)
            End If
            .top = .top
            .height = 45
            ' The width runs from this cell's left edge to printWidth, so the value fills the rest
            ' of the line.
            .width = printWidth - .left
        End With

        Dim str住所 As New List(Of String)
        Dim sb As String
        ' The label and the full address are passed together through ConvertSecretString with the
        ' personal-information print-suppression option. Any masking therefore applies to the
        ' whole joined string.
        sb = _
            "住　　　所 " & _
            m印刷処理.ConvertSecretString( _
                                FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, _
                                str_住所 & " " & str_住所_都道府県 & str_住所_市区町村 & str_住所_どこかは別にわける, _
                                0)
        With str住所
            ' The first piece is at most 62 half-width columns and carries the label. Every later
            ' piece is at most 40 columns, because continuation lines are indented by the prefix
            ' added below.
            .Add(FCLib.fc.s文字関係.Mid_半角文字数指定(sb, 62, False))

            ' Each piece taken is removed from sb with Replace, and the loop ends once sb is
            ' empty. An address that fits in 62 columns gives exactly one line.
            sb = sb.Replace(.Item(0), Nothing)
            i = 1
            Do While sb.Length > 0
                .Add(FCLib.fc.s文字関係.Mid_半角文字数指定(sb, 40, False))
                sb = sb.Replace(.Item(i), Nothing)
                i += 1
            Loop
            ' The first address line goes on a new row at left 660 and resets the font to 10,
            ' since the hospital-name cell may have shrunk it to 8.
            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With pd
                .left = 660
                .Text1 = str住所(0)
                .FontSet(10, "ＭＳ ゴシック", False, False)
                If FCLib.PropIni.訪問看護計画報告_指示書の発行元医師情報は印刷しない = True Then
                    .Text1 = "住　　　所 "
                End If
            End With
            For i = 1 To .Count - 1
                pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                With pd
                    ' The full-width space prefix lines the continuation lines up under the text
                    ' that follows the label on the first line.
                    .Text1 = "　　　　　　 　　　　 " & str住所(i)
                    If FCLib.PropIni.訪問看護計画報告_指示書の発行元医師情報は印刷しない = True Then
                        .Text1 = ""
                    End If
                End With
            Next
        End With
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            ' Phone and fax go through the same suppression conversion as the address, each on its
            ' own row below.
            .Text1 = "電　　　話 " & _
                        m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, str_TEL, 0)
            If FCLib.PropIni.訪問看護計画報告_指示書の発行元医師情報は印刷しない = True Then
                .Text1 = "電　　　話 "
            End If
        End With
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            .Text1 = "（ＦＡＸ） " & _
                        m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, str_FAX, 0)
            If FCLib.PropIni.訪問看護計画報告_指示書の発行元医師情報は印刷しない = True Then
                .Text1 = "（ＦＡＸ）"
            End If
        End With

        Dim pd_Tmp As c印刷_Cell

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            ' The name is padded with 30 spaces and cut back to 30 characters, so the text always
            ' has a fixed length. For example, a 4-character name becomes 4 characters plus 26
            ' spaces, and a 35-character name is cut to 30.
            .Text1 = "医師　氏名 　　　　　　　　 " & _
                        Mid(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, str_主治医_医師名, 0) & Space(30), 1, 30)
            If FCLib.PropIni.訪問看護計画報告_指示書の発行元医師情報は印刷しない = True Then
                .Text1 = "医師　氏名 "
            End If
        End With

        ' This cell is an overlay copied at the same position as the doctor row, shifted 200 right
        ' and 4 down in a 7-point font, and it shows 主治医_病院名2. pd still refers to the doctor row,
        ' so the next copy is placed relative to that row and not to the overlay.
        pd_Tmp = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pd_Tmp
            .left += 200
            .top += 4
            .FontSet(7, "ＭＳ ゴシック", False, False)
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .Text1 = str_主治医_病院名2
            If FCLib.PropIni.訪問看護計画報告_指示書の発行元医師情報は印刷しない = True Then
                .Text1 = ""
            End If

        End With


        ' The seal mark cell goes to the right of the doctor-name row and has the same text
        ' whether or not the suppression option is set.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .Text1 = "　印"
            If FCLib.PropIni.訪問看護計画報告_指示書の発行元医師情報は印刷しない = True Then
                .Text1 = "　印"
            End If
        End With

        ' The "事業所名" label starts a new full-width section at left 0, 50 units lower than a plain
        ' downward copy would place it.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            .Text1 = "事業所名"
            .top += 50
            .left = 0
            .height = 40
            .width = 900
        End With

        ' The addressee name cell starts at left 1350 with width 0 and is right-aligned, so a
        ' one-line name ends at that point.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            .NoFrame = True
            .Fontsize = 12
            .left = 1350
            .width = 0
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右寄せ
            .top += 20
            Dim M() As String
            ' The name comes from the office with key 76 only when 定期巡回_中黒_随時対応型訪問介護看護事業所宛で作成する is set and that key is
            ' non-empty; otherwise key 13 is used.
            If 定期巡回_中黒_随時対応型訪問介護看護事業所宛で作成する = True Then
                ' Office key 76 is used only when the flag is set and the company record holds a
                ' non-empty key 76. All other cases fall back to key 13.
                If String.IsNullOrEmpty(mCashManager.Get自社情報.自己_PK_事業所_76) = False Then
                    M = FCLib.fc.s文字関係.MakeSentence(mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_76).GetKobetuMeisyo(76), 25, vbCrLf, False, False)
                Else
                    M = FCLib.fc.s文字関係.MakeSentence(mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_13).GetKobetuMeisyo(13), 25, vbCrLf, False, False)
                End If
            Else
                M = FCLib.fc.s文字関係.MakeSentence(mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_13).GetKobetuMeisyo(13), 25, vbCrLf, False, False)
            End If
            ' ReDim Preserve keeps indices 0 to 2, dropping any extra wrapped lines and padding
            ' missing ones with Nothing. Nothing compares equal to "", so a one-line name takes
            ' the single-line branch. The wrapped lines are read from index 1 and index 2.
            ReDim Preserve M(2)
            If M(2) = "" Then
                .Text1 = M(1)
            Else
                ' A name that wraps to two lines moves to left 200 and is left-aligned, so both
                ' lines have room.
                .left = 200
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ

                .Text1 = M(1)
                .Text2 = M(2)
            End If
        End With

        ' The " 殿" cell goes to the right of the name cell at left 1350, next to where the
        ' right-aligned single-line name ends.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .Fontsize = 10
            .left = 1350
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = " 殿"
        End With
    End Sub

#End Region

#Region "アセスメント) Print指示書_現在の状況_病状や病識など,Print指示書_現在の状況_薬剤の用量や用法など,xw"

#Region "アセスメント) 現在の状況　病状や病識など"
    ''' <summary>
    ''' Splits the condition rows into pages and prints each row group through
    ''' Print指示書_現在の状況_病状や病識など. It starts a new cell list for every page after the first.
    ''' </summary>
    Private Sub m_Print指示書_現在の状況_病状や病識など(iGyoList As List(Of List(Of m印刷処理.c複数行)),
                                printWidth As Integer,
                                ByRef printDataList As List(Of c印刷_Cell),
                                ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                                ByRef RefTop As Integer,
                                ByRef Page数 As Integer,
                                Optional isEnd As Boolean = False)

        Dim PageGyoList As New List(Of List(Of List(Of m印刷処理.c複数行)))
        Dim i開始ページ_直接入力されている場合の開始位置 As Boolean

        ' The first page gets only the rows that are still free on the current page, and every
        ' later page gets Int2ページ目以降行数 rows.
        PageGyoList = m印刷処理.ChangePageList_訪問看護計画書専用(iGyoList, Int書き込み可能行数(Page数), Int2ページ目以降行数, isEnd)
        i開始ページ_直接入力されている場合の開始位置 = False
        ' If there are at least two pages and the first holds one group whose first row counts 0
        ' lines, that page would show only a heading. It is removed, and the flag forces the
        ' remaining first page onto a new sheet.
        If 2 <= PageGyoList.Count Then
            If 1 = PageGyoList(0).Count Then
                If 0 = PageGyoList(0)(0)(0).行数 Then
                    '     最初のブロックは、改行だけなので見出しのみになってしまう。
                    i開始ページ_直接入力されている場合の開始位置 = True
                    PageGyoList.RemoveAt(0)
                End If
            End If
        End If
        Dim iPageCnt As Integer = 0
        For Each xPageGyoList In PageGyoList
            iPageCnt += 1
            ' A page break pushes the finished list into both collectors and restarts the cursor
            ' at top 200. It happens on every page after the first, or on the first page as well
            ' when the empty lead page was removed.
            If i開始ページ_直接入力されている場合の開始位置 OrElse iPageCnt <> 1 Then
                RefTop = 200
                Me.Int1ページ目書き込み行 = 0
                Page数 += 1
                m印刷処理.PrintDataListOfList.Add(printDataList)
                ThisBlockPdList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            Dim iGyoKaisu As Integer = 0
            For Each StrList In xPageGyoList
                iGyoKaisu += 1
                ' The written-row counter grows by the 行数 of the group's first row before the
                ' group is drawn.
                Me.Int1ページ目書き込み行 += StrList(0).行数

                Print指示書_現在の状況_病状や病識など(iPageCnt, printDataList, RefTop, StrList, iGyoKaisu, printWidth)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Draws one row group as two framed cells side by side. The gray heading cell runs from iLeft
    ''' to 600, and the white body cell runs from there to printWidth. The text lines of both are
    ''' stacked inside them starting from index 1, so index 0 of each array is never printed.
    ''' </summary>
    Private Sub Print指示書_現在の状況_病状や病識など(PageNo As Integer,
                                 ByRef pdList As List(Of c印刷_Cell),
                                 ByRef RefTop As Integer, _
                                 StrList As List(Of m印刷処理.c複数行),
                                 GyoKaisu As Integer,
                                 printWidth As Integer)
        Dim H As Integer = 35
        Dim iLeft As Integer = m印刷_現在の状況ブロック_見出し横幅
        Dim pdTitle As c印刷_Cell, pd As c印刷_Cell
        Dim str() As String
        Dim SaveReftop As Integer = RefTop

        str = StrList(0).見出し
        ' An array with 0 or 1 elements is widened so that index 1 exists, which makes the
        ' single-line text assignment below work on empty input.
        If str.Length <= 1 Then ReDim Preserve str(1)
        If InStr(str(1), vbCr) > 0 Then H = 10

        pdTitle = New c印刷_Cell()
        pdList.Add(pdTitle)
        pdTitle.FontName = "ＭＳ ゴシック"
        pdTitle.Fontsize = 9
        pdTitle.FontBold = False
        pdTitle.Text1 = ""
        pdTitle.NoFrame = False
        pdTitle.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
        pdTitle.top = RefTop
        pdTitle.left = iLeft
        pdTitle.height = (str.Length - 1) * H + 10
        pdTitle.width = 630 - iLeft - 30
        pdTitle.BackColor = mBrivariaModule.mPrintBackColor_Gray
        ' RefTop moves down by the heading cell's height only. The body frame copied to its right
        ' takes the same top and height.
        RefTop = pdTitle.top + pdTitle.height

        pd = pdTitle.CellCopy(pdTitle, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With pd
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .top += 10
            .left += 1
            .height = H
            .BackColor = Color.Transparent
        End With

        For ii As Integer = 2 To str.Length - 1
            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pd.Text1 = str(ii)
        Next

        str = StrList(0).本文
        If str.Length <= 1 Then ReDim Preserve str(1)

        ' The body frame is copied rightward from the heading cell, then widened to printWidth and
        ' set to a white background.
        pdTitle = pdTitle.CellCopy(pdTitle, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pdTitle
            .NoFrame = False
            .width = printWidth - .left
            .BackColor = Color.White
        End With

        ' Body text cells start 5 units below the frame top and have the same line height H as the
        ' heading.
        pd = pdTitle.CellCopy(pdTitle, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)


        With pd
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .top += 5
            .height = H
            .BackColor = Color.White
        End With

        For ii As Integer = 2 To str.Length - 1
            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pd.Text1 = str(ii)
        Next
    End Sub

#End Region

#Region "アセスメント) 薬剤の用量や用法など"
    ''' <summary>
    ''' Paginates the medication rows, which come in groups of five per item. For each row group it
    ''' prints the rows and then draws the gray "投与中の薬剤の用量・用法" label cell, sized to the height the
    ''' rows used.
    ''' </summary>
    Private Sub m_Print指示書_現在の状況_薬剤の用量や用法(iGyoList As List(Of List(Of m印刷処理.c複数行)),
                                printWidth As Integer,
                                ByRef printDataList As List(Of c印刷_Cell),
                                ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                                ByRef RefTop As Integer,
                                ByRef Page数 As Integer,
                                ByVal iGoukeiGyosu As Integer,
                                Optional ByRef ioBottom As Integer = 0,
                                Optional isEnd As Boolean = False)

        Dim PageGyoList As List(Of List(Of List(Of m印刷処理.c複数行)))

        Dim kLoopKaisuu As Integer = 5 'いっぺんに2種のNo、内容、目的、効果、期間か ら5行分
        Dim Int書き込み可能行1ページ目 As Integer = Int書き込み可能行数(Page数)
        Dim Int書き込み可能行2ページ目 As Integer = Int書き込み可能行数(Page数 + 1)

        ' The free rows on this page and on the next are computed up front, and both are passed
        ' with the group size of 5 to build the per-page row lists.
        Dim iRiscListadd = m印刷処理.f_Make看護計画書_薬剤などXXリスト_改ページ対応(iGyoList, Page数, Int書き込み可能行1ページ目, Int書き込み可能行2ページ目, kLoopKaisuu)

        Dim i書き込み行数 As Integer = 0
        ' The five column headings come from element 1 of the headings of the first five rows of
        ' the first group, so iGyoList(0) needs at least five entries.
        Dim lStr1 As String = iGyoList(0)(0).見出し(1)
        Dim lStr2 As String = iGyoList(0)(1).見出し(1)
        Dim lStr3 As String = iGyoList(0)(2).見出し(1)
        Dim lStr4 As String = iGyoList(0)(3).見出し(1)
        Dim lStr5 As String = iGyoList(0)(4).見出し(1)

        '5の改行単位に。薬剤情報は、チェック結果とは異なり、改行Linkが区別子である。
        PageGyoList = New List(Of List(Of List(Of m印刷処理.c複数行)))
        Dim m As List(Of List(Of m印刷処理.c複数行))
        ' Each per-page list is wrapped in a single-element list so that it fits the page, group
        ' and row nesting used by the loop below.
        For Each xList In iRiscListadd
            m = New List(Of List(Of m印刷処理.c複数行))
            m.Add(xList)
            PageGyoList.Add(m)
        Next

        Dim iPageCnt As Integer = 0
        Dim 保存Reftop As Integer

        For Each xPageGyoList In PageGyoList
            iPageCnt += 1
            If iPageCnt <> 1 Then
                RefTop = 200
                Me.Int1ページ目書き込み行 = 0
                Page数 += 1
                m印刷処理.PrintDataListOfList.Add(printDataList)
                ThisBlockPdList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            ' A Nothing page, or a page holding only Nothing, still triggers the page break above
            ' but prints nothing.
            If xPageGyoList Is Nothing Then Continue For
            If 1 = xPageGyoList.Count Then
                If xPageGyoList(0) Is Nothing Then Continue For
            End If
            Dim iGyoKaisu As Integer = 0

            For Each StrList In xPageGyoList
                iGyoKaisu += 1

                ' Only the first row of each five-row item adds its 行数 to the written-row counter.
                For iPageCnt = 0 To StrList.Count - 1 Step kLoopKaisuu
                    Me.Int1ページ目書き込み行 += StrList(iPageCnt).行数
                Next

                保存Reftop = RefTop
                Dim tp As Integer = 0
                Dim H As Integer = 35
                Print指示書_現在の状況_薬剤の用量や用法など(iPageCnt, printDataList, RefTop, StrList, iGyoKaisu, printWidth,
                                                         tp, H, lStr1, lStr2, lStr3, lStr4, lStr5)

                ' The label cell is drawn afterward, starting at the saved top, with height tp −
                ' 保存Reftop taken from tp after the print call. For example, a saved top of 500 and
                ' tp of 780 give a label 280 tall. 保存Reftop is a local variable, so the ByRef top
                ' that xw updates does not move RefTop.
                Call xw(printDataList, 保存Reftop, printWidth, Nothing, Me.m印刷_現在の状況ブロック_見出し横幅, tp - 保存Reftop)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Draws the gray label cell at iLeft with width 630 − iLeft − 30, and a blank companion cell
    ''' to its right that runs to printWidth. The label text is vertically centered across iHeight.
    ''' </summary>
    Private Sub xw(ByRef pdList As List(Of c印刷_Cell), ByRef Reftop As Integer, printWidth As Integer, kd As cデータ_提供サービス計画書_基本情報_訪問看護, iLeft As Integer, iHeight As Integer)
        Dim tp As c印刷_Cell
        Dim pd As c印刷_Cell

        tp = New c印刷_Cell
        pdList.Add(tp)
        With tp
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = " 投与中の薬剤の用量・用法"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = False
            .left = iLeft
            .top = Reftop
            .height = iHeight
            .width = 630 - iLeft - 30
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        ' Reftop is returned as the bottom of the label cell.
        Reftop = tp.top + tp.height
        pd = tp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
        With pd
            .width = printWidth - .left
            .BackColor = Color.Empty
        End With

    End Sub

#End Region

#End Region

#End Region

#Region "計画"
    ''' <summary>
    ''' Returns the rows still free on the current page: 60 on page 0, or Int2ページ目以降行数 on later
    ''' pages, minus the rows already written and never below 0. For example, 45 rows written on
    ''' page 0 leave 15, and 70 rows written leave 0.
    ''' </summary>
    Private Function Int書き込み可能行数(Page数 As Integer) As Integer
        If Page数 = 0 Then
            Return Math.Max(0, 60 - Int1ページ目書き込み行)
        Else
            Return Math.Max(0, Me.Int2ページ目以降行数 - Int1ページ目書き込み行)
        End If
    End Function

    Private Sub m_PrintShizisyoBody1(iGyoList As List(Of List(Of m印刷処理.c複数行)),
                            printWidth As Integer,
                            ByRef printDataList As List(Of c印刷_Cell),
                            ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                            ByRef RefTop As Integer,
                            ByRef Page数 As Integer,
                            Optional isEnd As Boolean = False,
                            Optional ByVal i見出し横幅 As Integer = 250 _
                                                          )

        Dim PageGyoList As New List(Of List(Of List(Of m印刷処理.c複数行)))
        ' When no rows are free on the current page, the first page list produced below is skipped
        ' without being printed.
        Dim is先頭リスト読み飛ばし As Boolean = If(0 >= Int書き込み可能行数(Page数), True, False)

        PageGyoList = m印刷処理.ChangePageList_訪問看護計画書専用(iGyoList, Int書き込み可能行数(Page数), Int2ページ目以降行数, isEnd)
        Dim iPageCnt As Integer = 0
        For Each xPageGyoList In PageGyoList
            iPageCnt += 1

            ' After a skip, the next list has iPageCnt 2 and therefore triggers a page break
            ' before it prints.
            If True = is先頭リスト読み飛ばし Then
                is先頭リスト読み飛ばし = False
            Else

                If iPageCnt <> 1 Then
                    RefTop = 200
                    Me.Int1ページ目書き込み行 = 0
                    Page数 += 1
                    m印刷処理.PrintDataListOfList.Add(printDataList)
                    ThisBlockPdList.Add(printDataList)
                    printDataList = New List(Of c印刷_Cell)
                End If
                Dim iGyoKaisu As Integer = 0
                For Each StrList In xPageGyoList
                    iGyoKaisu += 1

                    ' Empty groups are skipped before their first row is read, so they add nothing
                    ' to the written-row counter.
                    If StrList.Count = 0 Then Continue For
                    Me.Int1ページ目書き込み行 += StrList(0).行数
                    PrintShizisyoBody1(iPageCnt, printDataList, RefTop, StrList, iGyoKaisu, printWidth, i見出し横幅)
                Next
            End If
        Next
    End Sub

#End Region

End Class
