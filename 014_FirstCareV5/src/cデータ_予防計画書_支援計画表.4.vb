' Builds the cell layouts for the second part of a double A4 prevention support plan.
' PrintA4Doulbe_Second wraps each goal row and support-point row into eight text columns and pads
' every column of a row to one shared line count. It then has m印刷処理.ChangePageList split the rows
' into pages. For each page it calls the header builder, the body builder once per row and the
' footer builder, and appends that page's c印刷_Cell list to the caller's list. The header returns
' through ByRef where rows start and where the footer goes; each body call moves that top down by
' its row's height.
Option Strict Off
Option Explicit On

Partial Public Class cデータ_予防計画書_支援計画表
    Inherits cデータ_基本

    ''' <summary>
    ''' Appends one List(Of c印刷_Cell) per printed page to PrintDataListOfList, leaving entries
    ''' already in it untouched. Row i pairs _詳細_目標行データ(i) with _詳細_ポイント行データ(i), so both arrays are
    ''' first made the same length. Either entry may be Nothing, and then its columns print as blank
    ''' lines.
    ''' </summary>
    Public Sub PrintA4Doulbe_Second(ByVal printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), ByVal K1Data As cデータ_予防計画書_基本情報1)
        Dim Midasi As New List(Of List(Of m印刷処理.c複数行))
        Dim sd As New List(Of m印刷処理.c複数行)
        Dim PageZumibase As New m印刷処理.c複数行
        Dim FirstPageTop As Integer
        Dim CellTop As Integer
        Dim PageDataList As List(Of List(Of List(Of m印刷処理.c複数行)))
        Dim ListCellList As List(Of c印刷_Cell)
        Dim PrintWidth As Short
        Dim CellFooterTop As Integer

        '-----------------五表の行数追加---------------------

        If _詳細_ポイント行データ.Length > _詳細_目標行データ.Length Then
            ' Pads the shorter array with Nothing so that index i exists in both during the loop
            ' below; the Nothing entries take the blank-column branches.
            ReDim Preserve _詳細_目標行データ(_詳細_ポイント行データ.Length - 1)
        ElseIf _詳細_ポイント行データ.Length < _詳細_目標行データ.Length Then
            ReDim Preserve _詳細_ポイント行データ(_詳細_目標行データ.Length - 1)
        End If

        '-----------------五表の行数追加---------------------

        Dim bodyFont As Integer
        Dim 目標Wid As Integer
        Dim Point支援ポイントWid As Integer
        Dim PointインフォーマルWid As Integer
        Dim Point介護保険Wid As Integer
        Dim Informalサービス種別Wid As Integer
        Dim 事業所Wid As Integer
        Dim 期間Wid As Integer
        ' The large-font ini flag gives narrower wrap widths, so text breaks into more, shorter
        ' lines. bodyFont is passed as the wrap width for the 意向 column, just as the other
        ' variables are for their own columns.
        If FCLib.PropIni.計画書_予防_支援計画フォント大 = True Then
            bodyFont = 9
            目標Wid = 6
            Point支援ポイントWid = 6
            PointインフォーマルWid = 6
            Point介護保険Wid = 6
            Informalサービス種別Wid = 6
            事業所Wid = 6
            期間Wid = 6
        Else
            bodyFont = 14
            目標Wid = 10
            Point支援ポイントWid = 10
            PointインフォーマルWid = 10
            Point介護保険Wid = 10
            Informalサービス種別Wid = 9
            事業所Wid = 9
            期間Wid = 9
        End If

        ' Each pass builds sd, the eight columns of one printed row, in a fixed order: 意向, 目標,
        ' 支援ポイント, インフォーマル, 介護保険, サービス種別, 事業所, 期間. The body builder reads them by index in that
        ' order.
        For i = 0 To _詳細_ポイント行データ.Length - 1
            sd = New List(Of m印刷処理.c複数行) '1行あたり8つ複数行の入れ子List
            ' sdr holds each column's line count, indexed the same way as sd, so the tallest
            ' column can decide the row height.
            Dim sdr As Integer() = New Integer(7) {}
            Dim DataGyou As Integer = 0
            Dim daVal As cデータ_予防支援計画_目標行 = _詳細_目標行データ(i)
            If Not daVal Is Nothing Then
                PageZumibase = New m印刷処理.c複数行
                PageZumibase.本文 = m印刷処理.MakeSentence(daVal.意向, bodyFont, vbCrLf, False)
                sdr(0) = PageZumibase.本文.Length
                sd.Add(PageZumibase)
                PageZumibase = New m印刷処理.c複数行
                PageZumibase.本文 = m印刷処理.MakeSentence(daVal.目標, 目標Wid, vbCrLf, False)
                sdr(1) = PageZumibase.本文.Length
                sd.Add(PageZumibase)
            Else
                ' With no goal row, the first two columns each get a 6-element array of Nothing
                ' strings, which print as blank lines.
                For ii = 0 To 1
                    PageZumibase = New m印刷処理.c複数行
                    ReDim Preserve PageZumibase.本文(5)
                    sdr(ii) = PageZumibase.本文.Length
                    sd.Add(PageZumibase)
                Next
            End If
            Dim dbVal As cデータ_予防支援計画_ポイント行 = _詳細_ポイント行データ(i)
            If Not dbVal Is Nothing Then
                PageZumibase = New m印刷処理.c複数行
                PageZumibase.本文 = m印刷処理.MakeSentence(dbVal.支援ポイント, Point支援ポイントWid, vbCrLf, False)
                sdr(2) = PageZumibase.本文.Length
                sd.Add(PageZumibase)
                PageZumibase = New m印刷処理.c複数行
                PageZumibase.本文 = m印刷処理.MakeSentence(dbVal.インフォーマル, PointインフォーマルWid, vbCrLf, False)
                sdr(3) = PageZumibase.本文.Length
                sd.Add(PageZumibase)
                PageZumibase = New m印刷処理.c複数行
                PageZumibase.本文 = m印刷処理.MakeSentence(dbVal.介護保険, Point介護保険Wid, vbCrLf, False)
                sdr(4) = PageZumibase.本文.Length
                sd.Add(PageZumibase)
                PageZumibase = New m印刷処理.c複数行
                PageZumibase.本文 = m印刷処理.MakeSentence(dbVal.サービス種別, Informalサービス種別Wid, vbCrLf, False)
                sdr(5) = PageZumibase.本文.Length
                sd.Add(PageZumibase)
                PageZumibase = New m印刷処理.c複数行
                PageZumibase.本文 = m印刷処理.MakeSentence(dbVal.事業所, 事業所Wid, vbCrLf, False)
                sdr(6) = PageZumibase.本文.Length
                sd.Add(PageZumibase)
                PageZumibase = New m印刷処理.c複数行
                PageZumibase.本文 = m印刷処理.MakeSentence(dbVal.期間, 期間Wid, vbCrLf, False)
                sdr(7) = PageZumibase.本文.Length
                sd.Add(PageZumibase)
            Else
                For ii = 2 To 7
                    PageZumibase = New m印刷処理.c複数行
                    ReDim Preserve PageZumibase.本文(5)
                    sdr(ii) = PageZumibase.本文.Length
                    sd.Add(PageZumibase)
                Next
            End If
            ' DataGyou ends as the largest line count among the eight columns.
            For Each idr As Integer In sdr
                If idr > DataGyou Then DataGyou = idr
            Next
            ' Short rows are raised to 6 lines. For example, counts of 3, 2 and 1 give DataGyou 6,
            ' while a column of 7 lines gives 7. This keeps a minimum row height.
            If DataGyou <= 4 Then DataGyou = 6
            ' 行数 is one less than the array length because the body builder prints from index 1 up
            ' to the last index.
            For Each PB In sd
                PB.行数 = DataGyou - 1
            Next
            For Each PB In sd
                ' Every column is resized to DataGyou entries, which pads short columns and cuts
                ' longer ones. The body can then size all eight frames from the first column's
                ' length.
                ReDim Preserve PB.見出し(DataGyou - 1)
                ReDim Preserve PB.本文(DataGyou - 1)
            Next
            Midasi.Add(sd)
        Next i

        ' The large-font and normal modes pass different split values to ChangePageList.
        If FCLib.PropIni.計画書_予防_支援計画フォント大 = True Then
            PageDataList = m印刷処理.ChangePageList(Midasi, 35, 35, True)
        Else
            PageDataList = m印刷処理.ChangePageList(Midasi, 50, 50, True)
        End If
        PrintWidth = m印刷処理.PrintableSize.Width
        ListCellList = New List(Of c印刷_Cell)

        Dim PageCountPrint As Integer = 0

        ' Each page is a list of rows, and each row holds the eight column objects built above.
        For Each Row As List(Of List(Of m印刷処理.c複数行)) In PageDataList
            PageCountPrint += 1
            ListCellList = New List(Of c印刷_Cell)
            ' The header fills FirstPageTop with the y position where the first row starts and
            ' CellFooterTop with the footer position. Both are reused below.
            PrintA4Doulbe_Second_Header(printType, PageCountPrint, K1Data, ListCellList, FirstPageTop, CellFooterTop, PrintWidth, 0)
            CellTop = 0
            For Each cellrow As List(Of m印刷処理.c複数行) In Row
                CellTop += 1
                ' FirstPageTop is passed ByRef, and each body call sets it to the bottom of the
                ' row it drew, so the next row starts directly below.
                PrintA4Doulbe_Second_Body(printType, PageCountPrint, ListCellList, FirstPageTop, cellrow, CellTop, PrintWidth, 0, 0)
            Next
            ' The footer is added to the same page list after all rows.
            PrintA4Doulbe_Second_Footer(printType, PageCountPrint, ListCellList, K1Data, CellFooterTop, PrintWidth, 0)
            PrintDataListOfList.Add(ListCellList)
        Next
    End Sub

    ''' <summary>
    ''' Adds the page heading cells to pdList. It returns through RefTop the y position just below
    ''' the column headings, and through FooterTop that position plus 1400. Positions are offsets
    ''' from top = 100 and from wid, which is RefWid.
    ''' </summary>
    Private Sub PrintA4Doulbe_Second_Header(ByVal printType As Integer _
                                       , ByVal PageNo As Integer, kd1 As cデータ_予防計画書_基本情報1, ByRef pdList As List(Of c印刷_Cell) _
                                       , ByRef RefTop As Integer, ByRef FooterTop As Integer, ByVal printWidth As Integer, Optional ByVal RefWid As Integer = 0)
        Dim wid As Integer = RefWid
        Dim top As Integer = 100

        ' When PageNo is at least 1, the certification, office, center, application and
        ' one-year-goal blocks are drawn, and rows then start lower (570 instead of 50).
        If PageNo >= 1 Then
            '認定の有効期間
            Dim mokuhyouJikan As String = "　　　年　月　日"
            Dim PeriodFrom, PeriodTo As String
            ' A null date prints as an empty year-month-day template so it can be filled in by
            ' hand; otherwise the date is formatted in the Japanese era calendar.
            If FCLib.mAdo.isNullDate(kd1.有効FROM) Then
                PeriodFrom = mokuhyouJikan
            Else
                PeriodFrom = FCLib.fc.d日付関係.和暦YMD(kd1.有効FROM, False)
            End If
            If FCLib.mAdo.isNullDate(kd1.有効TO) Then
                PeriodTo = mokuhyouJikan
            Else
                PeriodTo = FCLib.fc.d日付関係.和暦YMD(kd1.有効TO, False)

            End If
            Dim cl As New c印刷_Cell
            pdList.Add(cl)
            With cl
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = True
                .WithUnderLine = 1
                .NoFrame = True
                .Text1 = "認定の有効期間" & Space(45)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .left = wid
                .top = top + 80
                .height = 80
                .width = 780
            End With

            ' The period text reuses the label cell's position, shifted 220 to the right, so it
            ' prints on the underlined space made by the label's trailing spaces.
            Dim cp As c印刷_Cell = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With cp
                .Fontsize = 9
                .FontBold = False
                .Text1 = PeriodFrom & " ～ " & PeriodTo
                .left = .left + 220
            End With
            ' Copies downward from the label cell to start the office block. The cells after this
            ' chain off this cell or off one another.
            cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cl
                .Text1 = "委託の場合：計画作成事業者"
                .Text2 = "・事業所及び所在地(連絡先):"
                .left = wid + 50
                .top = top + 160
                .height = 150
                .width = 420
            End With
            cp = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cp
                .top -= 20
                .Fontsize = 9
                .FontBold = False
                Dim jp1 As String = ""
                Dim jp2 As String = ""
                ' Tries each service type in turn until the lookup fills jp1; the name printed is
                ' jp2 from the last attempt.
                For Each str As String In mCashManager.支援事業サービス種類群
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(str, kd1.支援事業所_番号, jp1, jp2, False, "", "", True)
                    If Not String.IsNullOrEmpty(jp1) Then Exit For
                Next
                .Text1 = jp2
                .height = 40
            End With
            Dim jd As cCashJigyosyo = Nothing
            ' Stops at the first lookup with a non-empty PK_サービス事業者. If none has one, jd keeps the
            ' last lookup's result, and jd's fields are read below without a Nothing check.
            For Each str As String In mCashManager.支援事業サービス種類群
                jd = cShima共通メソッド.Get事業所情報From番号(str, kd1.支援事業所_番号)
                If Not String.IsNullOrEmpty(jd.PK_サービス事業者) Then Exit For
            Next
            ' The postcode mark, prefecture, city and the two extra address fields are joined into
            ' one string and wrapped at width 40.
            Dim DataList() As String = {"〒" & jd.住所_郵便番号, "　" & jd.住所_都道府県, jd.住所_市区町村, jd.住所_その他, jd.住所_その他2}
            Dim address() As String = m印刷処理.MakeSentence(String.Join("", DataList), 40, vbCrLf, False)

            ' Makes indices 1 to 3 exist even for a short address; lines past index 3 are dropped.
            ReDim Preserve address(3)

            cp = cl.CellCopy(cp, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cp
                .Fontsize = 8
                .Text1 = address(1)
                .Text2 = address(2)
                .Text3 = address(3)
                .height = 30 * 3
            End With

            cp = cl.CellCopy(cp, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cp
                .height = 30
                .Text1 = "電話番号:" & jd.TEL
            End With
            ' A zero-height cell with AttrLine set, 1600 wide and 10 below the office label, draws
            ' a horizontal rule under the office block.
            cp = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cp
                .top += 10
                .AttrLine = True
                .width = 800 * 2
                .height = 0
            End With

            '包括支援センター名
            cl = New c印刷_Cell
            pdList.Add(cl)
            With cl
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = True
                .NoFrame = True
                .Text1 = "担当地域包括支援センター：" & Space(78)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .left = wid + 50
                .top = top + 300
                .height = 100
                .width = 790 * 2
            End With
            ' The copy starts from the previous rule and moves 45 further down, drawing a second
            ' rule under the center name line.
            cp = cp.CellCopy(cp, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cp
                .top += 45
                .AttrLine = True
                .width = 800 * 2
                .height = 0
            End With
            ' The center name prints at the label's position shifted 500 to the right, after the
            ' label text.
            cp = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With cp
                .Fontsize = 9
                .FontBold = False
                .Text1 = Get包括名称FromKey(kd1.包括_名称)
                .left = .left + 500
            End With

            '申請区分
            Dim mv As Integer = 935
            ' Four empty framed boxes, 200, 200, 300 and 180 wide and all starting at mv, form the
            ' grid. The circled choices below are laid over them as unframed cells.
            cl = New c印刷_Cell
            pdList.Add(cl)
            With cl
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = True
                .NoFrame = False
                .Text1 = ""
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .left = wid + mv
                .top = top + 60
                .height = 80
                .width = 200
            End With
            cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            cl.Text1 = ""

            cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            cl.Text1 = ""
            cl.width = 150 + 150
            cl.height = 100
            cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            cl.Text1 = ""
            cl.width = 60 * 3

            cl = New c印刷_Cell
            pdList.Add(cl)
            With cl
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .FontBold = True
                .NoFrame = True
                .Text1 = "初回"
                ' WithCircle is set to 20 or 30 when the choice applies and 0 otherwise. The wider
                ' 認定済 and 要支援 labels use the larger value.
                If kd1.初回 Then
                    cl.WithCircle = 20
                Else
                    cl.WithCircle = 0
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .left = wid + mv
                .top = top + 60
                .height = 80
                .width = 60
            End With
            cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            cl.Text1 = "・"
            cl.width = 10
            cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            cl.Text1 = "紹介"
            cl.width = 60
            If kd1.紹介 Then
                cl.WithCircle = 20
            Else
                cl.WithCircle = 0
            End If
            cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            cl.Text1 = "・"
            cl.width = 10
            cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            cl.Text1 = "継続"
            cl.width = 60
            If kd1.継続 Then
                cl.WithCircle = 20
            Else
                cl.WithCircle = 0
            End If

            cl = New c印刷_Cell
            pdList.Add(cl)
            With cl
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .FontBold = True
                .NoFrame = True
                .Text1 = "認定済"
                ' 申請区分 is matched by substring, so a value that contains both words circles both
                ' 認定済 and 申請中.
                If InStr(kd1.申請区分, "認定済") > 0 Then
                    cl.WithCircle = 30
                Else
                    cl.WithCircle = 0
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .left = wid + mv + 205
                .top = top + 60
                .height = 80
                .width = 90
            End With
            cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            cl.Text1 = "・"
            cl.width = 20
            cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            cl.Text1 = "申請中"
            cl.width = 90
            If InStr(kd1.申請区分, "申請中") > 0 Then
                cl.WithCircle = 30
            Else
                cl.WithCircle = 0
            End If

            cl = New c印刷_Cell
            pdList.Add(cl)
            ' An exact 事業対象者 value prints that word alone, with no circle. Any other value prints
            ' 要支援1・要支援2 and circles each one whose full-width digit text appears in 要介護度.
            If kd1.要介護度 = "事業対象者" Then
                With cl
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = True
                    .NoFrame = True
                    .Text1 = "事業対象者"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .left = wid + mv + 205 + 215
                    .top = top + 60
                    .height = 100
                    .width = 60 * 2
                End With
            Else
                With cl
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = True
                    .NoFrame = True
                    .Text1 = "要支援1"
                    If InStr(kd1.要介護度, "支援１") > 0 Then
                        cl.WithCircle = 30
                    Else
                        cl.WithCircle = 0
                    End If
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .left = wid + mv + 205 + 215
                    .top = top + 60
                    .height = 100
                    .width = 60 * 2
                End With
                cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                cl.Text1 = "・"
                cl.width = 30
                cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                cl.Text1 = "要支援2"
                cl.width = 60 * 2
                If InStr(kd1.要介護度, "支援２") > 0 Then
                    cl.WithCircle = 30
                Else
                    cl.WithCircle = 0
                End If
            End If

            cl = New c印刷_Cell
            pdList.Add(cl)
            With cl
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .FontBold = True
                .NoFrame = True
                .Text1 = "地域支援事業"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .left = wid + mv + 205 + 215 + 310
                .top = top + 60
                .height = 100
                .width = 60 * 2
                If kd1.地域支援事業 Then
                    cl.WithCircle = 30
                Else
                    cl.WithCircle = 0
                End If
            End With

            cl = New c印刷_Cell
            pdList.Add(cl)
            With cl
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = True
                .NoFrame = False
                .Text1 = "１年"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .left = wid + 0
                .top = top + 400
                .height = 100
                .width = 300
            End With
            cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            cl.Text1 = ""
            cl.width = 1515

            DataList = m印刷処理.MakeSentence(目標生活_1年, 50, vbCrLf, False)
            ReDim Preserve DataList(2)
            cp = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With cp
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = False
                .NoFrame = True
                .Text1 = DataList(1)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .top = top + 420
                .left = wid + 300
                .height = 30
            End With
            cp = cp.CellCopy(cp, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            cp.Text1 = DataList(2)

            ' Rows on these pages start at 570, below the header blocks.
            RefTop = 570
        Else
            RefTop = 50
        End If

        ' The column heading row starts 50 below RefTop. Its widths come from the same *DblWid
        ' members the body uses, so headings and data columns line up.
        Dim cl2 As New c印刷_Cell
        pdList.Add(cl2)
        With cl2
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .FontBold = False
            .NoFrame = False
            .top = RefTop + 50
            .left = wid
            .Text1 = "具体策についての意向"
            .Text2 = "本人・家族"
            .width = IkouDblWid
            .height = 100
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With
        cl2 = cl2.CellCopy(cl2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cl2
            .Fontsize = 8
            .Text1 = "目標"
            .width = MokuhyouDblWid
        End With
        ' 支援計画 spans the last six columns. It is 30 high, and the sub-headings below it start 30
        ' lower and are 70 high, so they fill the 100-high heading row.
        Dim cp2 As c印刷_Cell = cl2.CellCopy(cl2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cp2
            .Text1 = "支援計画"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = 30
            .width = PointDblWid + InformalDblWid + SeiviceDblWid + SyubetuDblWid + JigyosyoDblWid + KikanDblWid
        End With
        ' Copied right from the 目標 cell, this first sub-heading begins where the spanning cell
        ' begins.
        cl2 = cl2.CellCopy(cl2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cl2
            .Text1 = "目標についての"
            .Text2 = "支援のポイント"
            .top += 30
            .height = 70
            .width = PointDblWid
        End With
        cl2 = cl2.CellCopy(cl2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cl2
            .width = InformalDblWid
        End With


        ' These unframed font-5 cells stack three lines of text, 23 high each, inside the framed
        ' sub-heading cell. They start 5 below its top.
        cp2 = cl2.CellCopy(cl2, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With cp2
            .top += 5
            .NoFrame = True
            .Fontsize = 5
            .Text1 = "本人等のセルフケア"

            .height = 23
        End With
        cp2 = cp2.CellCopy(cp2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cp2
            .Text1 = "や家族の支援・イン"
        End With
        cp2 = cp2.CellCopy(cp2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cp2
            .Text1 = "フォーマルサービス"
        End With

        cl2 = cl2.CellCopy(cl2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cl2
            .width = SeiviceDblWid
        End With

        cp2 = cl2.CellCopy(cl2, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With cp2
            .top += 5
            .Fontsize = 5
            .NoFrame = True
            .Text1 = "介護保険サービス"

            .height = 23
        End With
        cp2 = cp2.CellCopy(cp2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cp2
            .Text1 = "または"
        End With
        cp2 = cp2.CellCopy(cp2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cp2
            .Text1 = "地域支援事業"
        End With


        cl2 = cl2.CellCopy(cl2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cl2
            .Fontsize = 8
            .width = SyubetuDblWid
            .Text1 = "サービス種別"
        End With
        cl2 = cl2.CellCopy(cl2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cl2
            .width = JigyosyoDblWid
            .Text1 = "事業所"
        End With
        cl2 = cl2.CellCopy(cl2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cl2
            .width = KikanDblWid
            .Text1 = "期間"
        End With

        ' For example, with RefTop 570 the heading row starts at 620 and the last sub-heading runs
        ' from 650 to 720, so RefTop becomes 720 and FooterTop 2120. With RefTop 50 these become
        ' 200 and 1600.
        RefTop = cl2.top + cl2.height
        FooterTop = cl2.top + cl2.height + 1400

    End Sub

    ''' <summary>
    ''' Draws one data row at RefTop. Eight framed column cells share the first column's height, and
    ''' each holds one unframed cell per text line. StrList entries StartIndex to StartIndex+7 are
    ''' read in the column order built by PrintA4Doulbe_Second.
    ''' </summary>
    Private Sub PrintA4Doulbe_Second_Body(ByVal printType As Integer _
                                       , ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell) _
                                       , ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行) _
                                       , ByVal GyoKaisu As Integer, ByVal printWidth As Integer _
                                       , Optional ByVal RefWid As Integer = 0, Optional StartIndex As Integer = 0)

        Dim wid As Integer = RefWid

        Dim mokuhyouFontSize As Integer

        Dim top As Integer = RefTop

        ' Column widths are held in the same order as the columns in StrList.
        Dim wCell(7) As Integer
        wCell(0) = IkouDblWid
        wCell(1) = MokuhyouDblWid
        wCell(2) = PointDblWid
        wCell(3) = InformalDblWid
        wCell(4) = SeiviceDblWid
        wCell(5) = SyubetuDblWid
        wCell(6) = JigyosyoDblWid
        wCell(7) = KikanDblWid
        Dim wids() As Integer = wCell
        Dim kLines() As String

        ' mokuhyouFontSize is used as the height of each text line (35 or 25), and so it also sets
        ' the row height.
        If FCLib.PropIni.計画書_予防_支援計画フォント大 = True Then
            mokuhyouFontSize = 35
        Else
            mokuhyouFontSize = 25
        End If
        ' Index 0 of each 本文 array is never printed; the text cells begin at index 1.
        kLines = StrList(StartIndex).本文
        ' Makes kLines(1) exist, so the first text cell below has an index to read.
        If kLines.Length <= 1 Then ReDim Preserve kLines(1)
        Dim cl As New c印刷_Cell
        pdList.Add(cl)
        With cl
            .FontName = "ＭＳ ゴシック"
            If FCLib.PropIni.計画書_予防_支援計画フォント大 = True Then
                .Fontsize = 9
            Else
                .Fontsize = 6
            End If
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = wid + 0
            ' Frame height is line count times line height plus a 10 margin. For example, 6
            ' entries in normal mode give 5 × 25 + 10 = 135.
            .height = ((kLines.Length - 1) * mokuhyouFontSize) + 10
            .width = wids(0)
        End With
        ' The first text line sits 10 below the frame top. Each later line is a downward copy of
        ' the one above it.
        Dim Cp As c印刷_Cell = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With Cp
            .FontBold = False
            .NoFrame = True
            .Text1 = kLines(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            .left = .left
            .height = mokuhyouFontSize
        End With

        For ii = 2 To kLines.Length - 1
            Cp = Cp.CellCopy(Cp, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            Cp.Text1 = kLines(ii)
        Next
        ' Only the first column's frame sets the next row's top. The caller pads every column to
        ' the same length, so the other frames have the same height.
        RefTop = cl.top + cl.height

        Dim j As Integer = 1
        ' Each pass copies the previous frame to the right, keeping its top and height and taking
        ' this column's width. The text cells are then laid inside that frame.
        For j = 1 + StartIndex To 7 + StartIndex
            kLines = StrList(j).本文
            ' Short arrays are padded to index 4 so that kLines(1) exists; padded entries print as
            ' blank lines.
            If kLines.Length <= 1 Then ReDim Preserve kLines(4)
            cl = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cl
                .width = wids(j - StartIndex)
            End With

            Cp = cl.CellCopy(cl, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With Cp
                .FontBold = False
                .NoFrame = True
                .Text1 = kLines(1)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .top = .top + 10
                .left = .left
                .height = mokuhyouFontSize
            End With
            For ii = 2 To kLines.Length - 1
                Cp = Cp.CellCopy(Cp, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                Cp.Text1 = kLines(ii)
            Next

        Next

    End Sub

End Class
