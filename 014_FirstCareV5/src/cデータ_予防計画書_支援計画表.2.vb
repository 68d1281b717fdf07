' Builds the print cell layout for a preventive support plan sheet. PrintMokuhyoGyo wraps each
' goal row's four text fields into line arrays padded to a common length, and m印刷処理.ChangePageList
' splits the rows into pages. For each page it runs PrintMokuhyoHeader, then PrintMokuhyoBody once
' per row, then PrintMokuhyoFooter, and appends one List(Of c印刷_Cell) per page to the caller's
' list. Header and body share a running top coordinate passed ByRef, so the header must run first
' on each page to reset it. PrintAssessFooter lays out a first-page health and checklist block and
' a page label at a fixed position. Cells are chained with CellCopy, and each new cell is placed
' relative to the cell it is copied from.
Partial Public Class cデータ_予防計画書_支援計画表
    Inherits cデータ_基本

    ''' <summary>
    ''' Plan key; PrintAssessFooter uses it to select the basic checklist record whose counts it
    ''' prints.
    ''' </summary>
    Public FK_計画_基準 As Integer


    ''' <summary>
    ''' Seven flags, one per checklist program column; when a flag is True, PrintAssessFooter
    ''' circles that column's count cell with WithCircle = 50.
    ''' </summary>
    Public 生活管理 As Boolean
    Public 運動不足 As Boolean
    Public 栄養改善 As Boolean
    Public 口腔内ケア As Boolean
    Public 閉じこもり予防 As Boolean
    Public 物忘れ予防 As Boolean
    Public うつ予防 As Boolean
    ''' <summary>
    ''' Health notes; at most the first three wrapped lines are printed.
    ''' </summary>
    Public 健康状態 As String
    ''' <summary>
    ''' One-year goal text; PrintMokuhyoHeader prints at most two wrapped lines of it on page 1.
    ''' </summary>
    Public 目標生活_1年 As String

#Region "印刷"
    ''' <summary>
    ''' Adds the health and checklist block starting at FooterTop only on page 1, then on every page
    ''' a page label at absolute coordinates that do not depend on FooterTop. FooterTop is read here
    ''' but never changed.
    ''' </summary>
    Private Sub PrintAssessFooter(printType As Integer, PageNo As Integer, pdList As List(Of c印刷_Cell), kd1 As cデータ_予防計画書_基本情報1, ByRef FooterTop As Integer, printWidth As Integer)

        Dim tofront As Integer = 0

        Dim p As c印刷_Cell
        Dim pH As c印刷_Cell
        Dim pos As Integer = FooterTop

        If PageNo = 1 Then
            p = New c印刷_Cell
            pdList.Add(p)
            With p
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = True
                .NoFrame = True
                .Text1 = "健康状態について"
                .Text2 = "□主治医意見書、健診結果、観察結果等を踏まえた留意点"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰
                .left = tofront
                .top = pos
                .height = 100
                .width = printWidth
            End With

            ' Framed box below the heading; its text lines are not written into the box but
            ' overlaid as unframed cells at the same position.
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With p
                .NoFrame = False
                .height = 140
                .width = 1170
            End With


            ' Wrapped lines are read from index 1 onward; ReDim Preserve s(3) keeps indices 1 to 3
            ' valid when the text wraps to fewer lines and drops any lines past the third.
            Dim s() As String = m印刷処理.MakeSentence(Me.健康状態, 35, vbNewLine, False)
            ReDim Preserve s(3)

            pH = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With pH
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = s(1)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰
                ' Lines start 10 below the box top and are 40 high, so three lines end at 130,
                ' inside the 140-high box.
                .top += 10
                .left = .left + 1
                .height = 40
            End With

            pH = pH.CellCopy(pH, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pH.Text1 = s(2)

            pH = pH.CellCopy(pH, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pH.Text1 = s(3)


            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

            With p
                .NoFrame = True
                ' Positioned from the last overlaid line (pH) rather than from the box, so it sits
                ' 10 below the third line.
                .top = pH.top + pH.height + 10
                .height = 100
                .Text1 = "基本チェックリストの（該当した質問項目数）／（質問項目数）をお書き下さい"
                .Text2 = "地域支援事業の場合は必要な事業プログラムの枠内の数字に○印をつけて下さい。"

            End With

            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

            With p
                .NoFrame = False
                ' One label column plus seven program columns, each printWidth / 8 wide, span the
                ' full print width.
                .width = printWidth / 8
                .height = 100
            End With


            Dim b As c印刷_Cell
            ' Header row: seven gray cells copied rightward from the label column, in the same
            ' order as the count cells below, so each count lands under its title.
            b = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With b
                .NoFrame = False
                .Text1 = "生活管理"
                .BackColor = FCLib.gグラフィック関係_Data.印刷グレー
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .height = 100
            End With
            b = b.CellCopy(b, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            b.Text1 = "運動不足"
            b = b.CellCopy(b, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            b.Text1 = "栄養改善"
            b = b.CellCopy(b, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            b.Text1 = "口腔内ケア"
            b = b.CellCopy(b, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            b.Text1 = "閉じこもり"
            b.Text2 = "予防"
            b = b.CellCopy(b, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            b.Text1 = "物忘れ予防"
            b = b.CellCopy(b, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            b.Text1 = "うつ予防"

            ' Copied down from the label column cell; the height of 120 holds three overlaid
            ' 40-high lines of program-type text.
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

            With p
                .NoFrame = False
                .height = 120
            End With


            pH = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

            With pH
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = "予防給付"
                ' Exactly one of 予防給付 and 地域支援事業 gets a circle, chosen by kd1.地域支援事業.
                If kd1.地域支援事業 = False Then
                    .WithCircle = 30
                Else
                    .WithCircle = 0
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .height = 40

            End With
            pH = pH.CellCopy(pH, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

            pH.Text1 = "または"

            pH = pH.CellCopy(pH, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pH.Text1 = "地域支援事業"
            If kd1.地域支援事業 = True Then
                pH.WithCircle = 30
            Else
                pH.WithCircle = 0
            End If


            ' Loads the checklist record for this plan by FK_計画_基準; its per-area counts fill the
            ' row to the right.
            Dim dk As New cデータ_予防_基本チェックリスト
            'データの読み込み
            dk.LoadData("T_サービス計画_予防_基本チェックリスト", $"[FK_計画_基準] = '{FK_計画_基準}'", "")

            b = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With b
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                ' Each cell shows a count over a fixed item total, e.g. a count of 3 gives "3／5";
                ' the totals per column are 5, 5, 2, 3, 2, 3 and 5.
                .Text1 = FCLib.mAdo.Null2Int(dk.生活管理_数) & "／5"
                If Me.生活管理 = True Then
                    .WithCircle = 50
                End If
            End With
            b = b.CellCopy(b, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            b.Text1 = FCLib.mAdo.Null2Int(dk.運動不足_数) & "／5"
            If Me.運動不足 = True Then
                b.WithCircle = 50
            End If

            b = b.CellCopy(b, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            b.Text1 = FCLib.mAdo.Null2Int(dk.栄養改善_数) & "／2"
            If Me.栄養改善 = True Then
                b.WithCircle = 50
            End If

            b = b.CellCopy(b, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            b.Text1 = FCLib.mAdo.Null2Int(dk.口腔内_数) & "／3"
            If Me.口腔内ケア = True Then
                b.WithCircle = 50
            End If

            b = b.CellCopy(b, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            b.Text1 = FCLib.mAdo.Null2Int(dk.閉じこもり_数) & "／2"
            If Me.閉じこもり予防 = True Then
                b.WithCircle = 50
            End If

            b = b.CellCopy(b, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            b.Text1 = FCLib.mAdo.Null2Int(dk.物忘れ_数) & "／3"
            If Me.物忘れ予防 = True Then
                b.WithCircle = 50
            End If

            b = b.CellCopy(b, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            b.Text1 = FCLib.mAdo.Null2Int(dk.うつ_数) & "／5"
            If Me.うつ予防 = True Then
                b.WithCircle = 50
            End If

        End If


        ' The page label is added on every page, whatever PageNo is.
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .NoFrame = True

            .Text1 = "支援計画書"
            ' In draft mode （原案） is appended to the title and Text2 starts with eight spaces,
            ' which shifts the page number to the right.
            If PropIni_.Is予防サービス計画印刷_原案印刷 Then
                .Text1 += "（原案）"
                .Text2 = Space(8)
            End If
            .Text1 += "　１／３　■□□　"
            ' The page number is wrapped in dashes, e.g. PageNo 2 gives "- 2 -".
            .Text2 += "　　　　　　　　　　- " & PageNo & " -"
            ' The user's name comes from Get個人情報保護用_利用者名 keyed by kd1.FK_利用者, followed by 様 and
            ' the plan number.
            .Text3 = サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(kd1.FK_利用者) & " 様" & Space(2) & "No:" & kd1.計画書番号

            ' Absolute position with width 0 and 内部 alignment; the label does not follow FooterTop
            ' or the rest of the layout.
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.内部
            .left = 1770
            .width = 0
            .top = 2730
            .height = 50
        End With

    End Sub

    ''' <summary>
    ''' Produces one cell list per printed page of the goal table and appends each list to
    ''' PrintDataListOfList in page order.
    ''' </summary>
    Public Sub PrintMokuhyoGyo(printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), K1Data As cデータ_予防計画書_基本情報1)

        '目標での最大行数を求める

        Dim p As m印刷処理.c複数行
        Dim DataList As New List(Of List(Of m印刷処理.c複数行)) '各ページに
        Dim MokuhyoList As New List(Of m印刷処理.c複数行) '各行データ

        Dim MokuhyoCount As Integer
        '各目標データを列ごと（上下結合行）に追加

        p = New m印刷処理.c複数行

        ' Each goal row becomes four c複数行 entries, one per column (課題, 具体策, 意向, 目標), each wrapped
        ' at its own width: 12, 18, 14 and 10.
        For Each dr In Me._詳細_目標行データ
            MokuhyoList = New List(Of m印刷処理.c複数行)
            Dim Lens(3) As Integer
            Dim LineCount As Integer = 0

            p = New m印刷処理.c複数行

            p.本文 = m印刷処理.MakeSentence(dr.課題, 12, vbNewLine, False)
            Lens(0) = p.本文.Length
            MokuhyoList.Add(p)

            p = New m印刷処理.c複数行
            p.本文 = m印刷処理.MakeSentence(dr.具体策, 18, vbNewLine, False)
            Lens(1) = p.本文.Length
            MokuhyoList.Add(p)

            p = New m印刷処理.c複数行
            p.本文 = m印刷処理.MakeSentence(dr.意向, 14, vbNewLine, False)
            Lens(2) = p.本文.Length
            MokuhyoList.Add(p)

            p = New m印刷処理.c複数行
            p.本文 = m印刷処理.MakeSentence(dr.目標, 10, vbNewLine, False)
            Lens(3) = p.本文.Length
            MokuhyoList.Add(p)

            ' LineCount is the longest of the four arrays; e.g. lengths 3, 5, 2 and 4 give 5.
            For Each l In Lens
                If l > LineCount Then
                    LineCount = l
                End If
            Next

            ' Line text starts at index 1, so 行数 is LineCount - 1; with LineCount 5 it is 4.
            For Each item In MokuhyoList
                item.行数 = LineCount - 1
            Next

            ' Pads every column's arrays to upper bound LineCount - 1 so all four have the same
            ' length; PrintMokuhyoBody sizes the row frame from the first column only and depends
            ' on this padding.
            For Each item In MokuhyoList
                ReDim Preserve item.見出し(LineCount - 1)
                ReDim Preserve item.本文(LineCount - 1)
            Next

            '列毎のデータ
            DataList.Add(MokuhyoList)
        Next


        '改ページ処理
        Dim newKeikakuList As List(Of List(Of List(Of m印刷処理.c複数行)))
        ' The result is nested as pages, then rows, then the four columns of each row.
        newKeikakuList = m印刷処理.ChangePageList(DataList, 30, 56, True)

        Dim w As Short = CShort(m印刷処理.PrintableSize.Width)

        Dim UnderTop As Integer

        Dim dest2 As New List(Of c印刷_Cell)
        Dim PageNo As Integer = 0
        For Each pageline In newKeikakuList
            PageNo += 1
            dest2 = New List(Of c印刷_Cell)
            ' The header resets MokuhyoCount to the bottom of the column titles and sets UnderTop;
            ' it must run before the rows on each page, or the rows would continue from the
            ' previous page's last position.
            PrintMokuhyoHeader(printType, PageNo, K1Data, dest2, RefTop:=MokuhyoCount, FooterTop:=UnderTop, printWidth:=w)

            Dim gyoKaisu As Integer = 0
            For Each gyo In pageline
                gyoKaisu += 1

                ' Each call draws one row at MokuhyoCount and advances it by that row's height, so
                ' rows stack down the page.
                PrintMokuhyoBody(printType, PageNo, dest2, MokuhyoCount, gyo, gyoKaisu, w)
            Next

            ' The footer is positioned from UnderTop, the value the header computed for this page.
            PrintMokuhyoFooter(printType, PageNo, dest2, K1Data, UnderTop, w)
            PrintDataListOfList.Add(dest2)
        Next


    End Sub
    ''' <summary>
    ''' Page 1 gets the certification period, planner office, support center and one-year goal block
    ''' above the column titles; later pages get only the titles. On return RefTop is the bottom of
    ''' the titles and FooterTop is 1400 below it.
    ''' </summary>
    Private Sub PrintMokuhyoHeader(printType As Integer, PageNo As Integer, kd1 As cデータ_予防計画書_基本情報1, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByRef FooterTop As Integer, printWidth As Integer)
        Dim tokei1 As Integer = 0

        Dim p As c印刷_Cell
        Dim f1 As c印刷_Cell
        Dim s() As String

        Dim LineFontSize As Integer = 50

        If PageNo = 1 Then

            Dim KeikakuKikan1 As String
            Dim KeikakuKikan2 As String

            ' A null date prints a blank era-date placeholder; any other date is formatted by
            ' 和暦YMD.
            If FCLib.mAdo.isNullDate(kd1.有効FROM) = True Then
                KeikakuKikan1 = "　　　　年　月　日"
            Else
                KeikakuKikan1 = FCLib.fc.d日付関係.和暦YMD(kd1.有効FROM, False)
            End If
            If FCLib.mAdo.isNullDate(kd1.有効TO) = True Then
                KeikakuKikan2 = "　　　　年　月　日"
            Else
                KeikakuKikan2 = FCLib.fc.d日付関係.和暦YMD(kd1.有効TO, False)
            End If


            p = New c印刷_Cell
            pdList.Add(p)
            With p
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = True
                .NoFrame = True

                .left = tokei1
                .top = LineFontSize + 40
                .height = 80
                .width = 650
                .WithUnderLine = 1
                ' Pads the underlined label with 47 spaces; the period text is then overlaid on
                ' the same cell 300 units to the right.
                .Text1 = "認定の有効期間" & Space(47)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰
                .width = printWidth / 2
            End With

            f1 = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With f1
                .Fontsize = 10
                .FontBold = False
                .Text1 = KeikakuKikan1 & "　～　" & KeikakuKikan2
                .left += 300
            End With


            '------------------------------------------
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

            With p
                .height = 160
                .Text1 = "委託の場合：計画作成事業者"
                .Text2 = "・事業所及び所在地（連絡先）："
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰
                .width = 600

            End With


            f1 = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With f1
                .Fontsize = 11
                .FontBold = False
                .height = 40

                '----------------------------------------------------
                Dim item1 As String = ""
                Dim item2 As String = ""
                ' Tries each support service kind in turn and stops at the first one for which
                ' item1 comes back non-empty; item2 from that call is printed as the office name.
                For Each jigyo In mCashManager.支援事業サービス種類群
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(
                        jigyo, kd1.支援事業所_番号, item1, item2, False, "", "", True)
                    If Not String.IsNullOrEmpty(item1) Then
                        Exit For
                    End If
                Next jigyo
                .Text1 = item2

            End With

            '---------------------------------------------------

            Dim Jigyosho As cCashJigyosyo = Nothing

            ' Same search for the full office record: the loop stops at the first kind whose
            ' PK_サービス事業者 is non-empty, and otherwise Jigyosho is left with the last kind's result.
            For Each jigyo In mCashManager.支援事業サービス種類群
                Jigyosho = cShima共通メソッド.Get事業所情報From番号(jigyo, kd1.支援事業所_番号)
                If String.IsNullOrEmpty(Jigyosho.PK_サービス事業者) = False Then
                    Exit For
                End If
            Next

            ' Postal code and address parts are joined and wrapped at 40; ReDim Preserve s(3)
            ' keeps up to three lines for Text1 to Text3.
            s = m印刷処理.MakeSentence("〒" & Jigyosho.住所_郵便番号 & "　" & Jigyosho.住所_都道府県 & Jigyosho.住所_市区町村 & Jigyosho.住所_その他 & Jigyosho.住所_その他2, 40, vbNewLine, False)
            ReDim Preserve s(3)


            f1 = p.CellCopy(f1, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With f1
                .Fontsize = 8
                .Text1 = s(1)
                .Text2 = s(2)
                .Text3 = s(3)
                .height = 90
            End With

            f1 = p.CellCopy(f1, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With f1
                .height = 45

                .Text1 = "電話番号:" & Jigyosho.TEL
            End With

            ' A horizontal rule (AttrLine, height 0) 1600 wide, drawn 10 below the office block.
            f1 = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With f1
                .top += 10
                .AttrLine = True
                .width = 1600
                .height = 0
            End With

            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With p
                ' Pulls the support center row up 30 so it sits close to the rule.
                .top -= 30
                .WithUnderLine = 1
                .Text1 = "担当地域包括支援センター：" & Space(72)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰
                .width = printWidth
            End With

            f1 = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With f1
                .Fontsize = 11
                .FontBold = False
                ' The support center name is overlaid 500 units right of the label.
                .Text1 = Get包括名称FromKey(kd1.包括_名称)
                .left += 500
            End With

            '-------------------------------------------------------------------------

            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With p
                .Text1 = ""
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰
                .height = 50
                .width = CInt(printWidth / 2) + 100
            End With


            '------------------
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With p
                ' Moves the one-year goal row up 90 against the blank spacer above it.
                .top -= 90
                .NoFrame = False
                .Text1 = "１年"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .height = 100
                .width = 300
            End With

            Dim f1_5 As c印刷_Cell
            ' The text box takes the rest of the width, so the label of 300 plus printWidth - 300
            ' spans the full print width.
            f1_5 = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With f1_5
                .Text1 = ""
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .width = printWidth - 300
            End With


            f1 = f1_5.CellCopy(f1_5, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

            ' Two wrapped lines, each 50 high, fill the 100-high box.
            s = m印刷処理.MakeSentence(Me.目標生活_1年, 41, vbNewLine, False)
            ReDim Preserve s(2)

            With f1
                .Fontsize = 10
                .FontBold = False
                .NoFrame = True
                .Text1 = s(1)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰
                .top = .top
                .left += 5
                .height = 50
                .width = printWidth - 300
            End With

            f1 = f1.CellCopy(f1, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            f1.Text1 = s(2)


            ' The column titles start at a fixed 570 on page 1 and at 50 on later pages, not at
            ' the bottom of the block above.
            RefTop = 570
        Else
            RefTop = 50

        End If

        ' These widths must match those in PrintMokuhyoBody so body cells line up under the
        ' titles; together they are 1820.
        Dim w1 As Integer = 410
        Dim w2 As Integer = 600
        Dim w3 As Integer = 470
        Dim w4 As Integer = 340

        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .NoFrame = False
            .Text1 = "総合的課題"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = 100
            .width = w1
            .top = RefTop
        End With

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With p
            .Text1 = "課題に対する目標と"
            .Text2 = "具体策の提案"
            .width = w2
        End With

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With p
            .Text1 = "具体策についての意向"
            .Text2 = "本人・家族"
            .width = w3
        End With

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With p
            .Text1 = "目標"
            .width = w4
        End With

        ' E.g. on page 1, 570 + 100 puts the first row at 670 and FooterTop at 2070; later pages
        ' give 150 and 1550.
        RefTop = p.top + p.height

        FooterTop = p.top + p.height + 1400

    End Sub
    ''' <summary>
    ''' Draws one goal row as four framed columns at RefTop, overlays each column's lines as
    ''' unframed cells 40 high, and advances RefTop by the row height.
    ''' </summary>
    Private Sub PrintMokuhyoBody(printType As Integer, PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer,
                                  StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)


        Dim tokei1 As Integer = 0

        '列幅
        Dim w1 As Integer = 410
        ' Same widths as the title row in PrintMokuhyoHeader.
        Dim w2 As Integer = 600
        Dim w3 As Integer = 470
        Dim w4 As Integer = 340

        Dim s() As String '各セル内容テキスト分割用

        Dim OriTop As Integer = RefTop

        Dim p As c印刷_Cell
        Dim pH As c印刷_Cell


        '1列目
        s = StrList.Item(0).本文
        ' An array of length 0 or 1 has no line at index 1; growing it to bound 1 adds one blank
        ' line, so s(1) is valid and the row is one line high.
        If s.Length <= 1 Then
            ReDim Preserve s(1)
        End If
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰
            If printType = 1 Then
                .top = RefTop
            Else
                .top = RefTop
            End If

            .left = 0
            ' The height is 40 per line plus 10: three lines (length 4) give 130, and an empty
            ' column gives 50.
            .height = (s.Length - 1) * 40 + 10
            .width = w1

        End With
        ' The next row starts directly below this frame.
        RefTop = p.top + p.height


        pH = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With pH
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = s(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰
            .top += 10
            .left = .left + 1
            .height = 40
        End With

        ' Each further line is copied below the previous one, so line ii sits 40 × (ii - 1) below
        ' the first.
        For ii = 2 To s.Length - 1
            pH = pH.CellCopy(pH, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pH.Text1 = s(ii)
        Next


        '2列目
        s = StrList.Item(1).本文
        If s.Length <= 1 Then
            ReDim Preserve s(1)
        End If
        ' Copied right from the previous column's frame, so it keeps the height computed from
        ' column 1; only the width is changed.
        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

        With p
            .width = w2
        End With

        pH = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With pH
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = s(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰
            .top += 10
            .left = .left + 1
            .height = 40
        End With

        ' Lines stack as in column 1; this relies on all four arrays having equal length so that
        ' the lines fit the shared frame height.
        For ii = 2 To s.Length - 1
            pH = pH.CellCopy(pH, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pH.Text1 = s(ii)
        Next

        '3列目


        s = StrList.Item(2).本文
        If s.Length <= 1 Then
            ReDim Preserve s(1)
        End If
        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

        With p
            .width = w3
        End With

        pH = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

        With pH
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = s(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰
            .top += 10
            ' This column's text is inset by 5 instead of 1.
            .left = .left + 5
            .height = 40
        End With

        For ii = 2 To s.Length - 1

            pH = pH.CellCopy(pH, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pH.Text1 = s(ii)
        Next
        '4列目

        s = StrList.Item(3).本文
        If s.Length <= 1 Then
            ReDim Preserve s(1)
        End If
        ' The last column completes the row, and its frame ends at 1820 from the left edge.
        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

        With p
            .width = w4
        End With

        pH = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With pH
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = s(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰
            .top += 10
            .left = .left + 1
            .height = 40
        End With

        For ii = 2 To s.Length - 1

            pH = pH.CellCopy(pH, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pH.Text1 = s(ii)
        Next

    End Sub

#End Region

End Class
