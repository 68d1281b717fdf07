' Builds the print-cell layouts for the support plan table of the prevention plan document: a
' multi-page "support points" table and a footer block. PrintPointGyo wraps each point-row
' record's six fields into line arrays padded to a common length. It has m印刷処理.ChangePageList
' split the rows into pages, then for each page calls PrintPointHeader, PrintPointBody once per
' row and PrintPointFooter, collecting one List(Of c印刷_Cell) per page. The header hands the first
' row's top and a footer top back through ByRef parameters, and each body call advances that
' shared top by its row height, so rows must be emitted in order. PrintMokuhyoFooter adds a
' first-page block for the fallback policy, the center's opinion and the confirmation stamp, plus
' a page-number line on every page.
Imports FCLib

Partial Public Class cデータ_予防計画書_支援計画表
    Inherits cデータ_基本




    ''' <summary>
    ''' Appends footer cells for one page to pdList. The boxed blocks are laid out from FooterTop
    ''' downward on page 1 only, while the title, page number and user line is placed at a fixed
    ''' position on every page. FooterTop and printType are read but not changed here.
    ''' </summary>
    Private Sub PrintMokuhyoFooter(printType As Integer, PageNo As Integer, pdList As List(Of c印刷_Cell), kd1 As cデータ_予防計画書_基本情報1, ByRef FooterTop As Integer, printWidth As Integer)
        Dim l As Integer = 0
        Dim pd As c印刷_Cell = Nothing
        Dim pdTmp As c印刷_Cell = Nothing
        Dim Moji() As String
        Dim NowTop As Integer = FooterTop

        If PageNo = 1 Then
            pd = New c印刷_Cell
            pdList.Add(pd)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = True
                .NoFrame = True
                .Text1 = "【本来行うべき支援が実施できない場合】"
                .Text2 = "　妥当な支援の実施に向けた方針"
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .left = l
                .top = NowTop
                .height = 100
                .width = printWidth
            End With
            ' The framed box for the policy text starts as a copy of the heading cell, reframed
            ' and resized to 1660 by 150; the text lines are then laid over it as frameless
            ' copies.
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.上, 1)
            With pd
                .NoFrame = False
                .height = 150
                .width = 1660
            End With
            ' MakeSentence wraps 今後の方針 at 50 characters per line, and lines are read from index 1.
            ' ReDim Preserve to upper bound 3 guarantees that Moji(1) to Moji(3) exist, cutting
            ' longer text to three lines and leaving absent lines as Nothing.
            Moji = m印刷処理.MakeSentence(Me.今後の方針, 50, vbCrLf, False)   '文章を配列に格納する
            ReDim Preserve Moji(3)
            '支援内容を記入
            pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
            With pdTmp
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = Moji(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                ' The first line sits 10 below the box top and is 40 high; each following line is
                ' a 上-direction copy of the line before it.
                .top = .top + 10
                .left = .left + 1
                .height = 40
            End With
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
            pdTmp.Text1 = Moji(2)
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
            pdTmp.Text1 = Moji(3)

            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.上, 1)
            With pd
                ' The 地域包括 支援センター label box is placed 60 below the bottom of the last policy text
                ' line (a 10 + 50 gap), so its position follows the text cells rather than the box
                ' height.
                .top = pdTmp.top + pdTmp.height + 10 + 50
                .height = 300
                .Text1 = "地域包括"
                .Text2 = "支援センター"
                .width = 270
            End With
            ' The opinion frame sits to the right of the label, 1000 wide and 200 high. The 【意見】
            ' heading and three 9-point opinion lines are placed inside it as frameless copies.
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
            With pd
                .width = 1000
                .height = 200
            End With
            pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
            With pdTmp
                .NoFrame = True
                .height = 50
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .Text1 = "【意見】"
            End With
            ' Wraps 包括_意見 at 20 characters. ReDim to upper bound 4 ensures that indexes 1 to 3,
            ' used below, always exist.
            Moji = m印刷処理.MakeSentence(Me.包括_意見, 20, vbCrLf, False)   '文章を配列に格納する
            ReDim Preserve Moji(4)
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
            With pdTmp
                .height = 40
                .NoFrame = True
                .FontBold = False
                .Fontsize = 9
                .Text1 = Moji(1)
            End With
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
            pdTmp.Text1 = Moji(2)
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
            pdTmp.Text1 = Moji(3)


            ' A 上-direction copy of the opinion frame, 100 high, forms the confirmation-stamp box.
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.上, 1)
            With pd
                .height = 100
            End With

            pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
            With pdTmp
                .NoFrame = True
                .height = 50
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .Text1 = "【確認印】"
            End With
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
            ' The stamp line shows the center name that Get包括名称FromKey resolves from kd1.包括_名称.
            ' When the INI flag 予防支援計画表_確認印印刷しない is set, Text1 is left as the copy made it.
            If PropIni.予防支援計画表_確認印印刷しない = False Then
                pdTmp.Text1 = Get包括名称FromKey(kd1.包括_名称)
            End If
        End If

        ' The page-identification line is added on every page, page 1 included.
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .NoFrame = True
            .Text1 = "支援計画書"
            ' In draft mode "（原案）" is appended to the title and Text2 starts with eight spaces.
            ' Otherwise Text2 is still unset when &= runs below, and VB concatenation treats that
            ' Nothing as an empty string.
            If PropIni_.Is予防サービス計画印刷_原案印刷 Then
                .Text1 &= "（原案）"
                .Text2 = Space(8)
            End If
            .Text1 &= "　２／３　□■□　"
            .Text2 &= "　　　　　　　　　　- " & PageNo & " -"
            ' Text3 joins the user name from Get個人情報保護用_利用者名, the honorific 様 and the plan number
            ' after "No:".
            .Text3 = サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(kd1.FK_利用者) & " 様" & Space(2) & "No:" & kd1.計画書番号
            .TextAlignH = en.印刷セル_テキスト印刷位置.Right
            ' The line is right-aligned with width 0 at fixed coordinates, so it does not move
            ' with FooterTop.
            .left = 1770
            .width = 0
            .top = 2730
            .height = 50
        End With
    End Sub

#Region "「支援のポイント」印刷"
    ''' <summary>
    ''' Public entry point that produces one cell list per printed page and appends it to
    ''' PrintDataListOfList. Any entries the caller already holds in that list are kept.
    ''' </summary>
    Public Sub PrintPointGyo(printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), K1Data As cデータ_予防計画書_基本情報1)
        Dim PointListOfList As New List(Of List(Of m印刷処理.c複数行))
        Dim PointStr As New m印刷処理.c複数行
        Dim PerGyo As New List(Of m印刷処理.c複数行)
        Dim GyoKaisuMax As Integer
        Dim PageNo As Integer
        Dim GyoKaisu As Integer
        Dim FooterTop As Integer
        Dim PrintDataListTmp As List(Of c印刷_Cell)
        Dim mojisuu() As Integer
        Dim gyousuuMax As Integer = 0
        Dim p As cデータ_予防支援計画_ポイント行

        '１．印刷用データを作成
        For Each p In _詳細_ポイント行データ
            PerGyo = New List(Of m印刷処理.c複数行)
            ReDim mojisuu(5)
            gyousuuMax = 0
            PointStr = New m印刷処理.c複数行
            ' The first three columns wrap at 10 characters and the last three at 8, in line with
            ' their narrower column widths.
            PointStr.本文 = m印刷処理.MakeSentence(p.支援ポイント, 10, vbCrLf, False)
            mojisuu(0) = PointStr.本文.Length
            PerGyo.Add(PointStr)
            PointStr = New m印刷処理.c複数行
            PointStr.本文 = m印刷処理.MakeSentence(p.インフォーマル, 10, vbCrLf, False)
            mojisuu(1) = PointStr.本文.Length
            PerGyo.Add(PointStr)
            PointStr = New m印刷処理.c複数行
            PointStr.本文 = m印刷処理.MakeSentence(p.介護保険, 10, vbCrLf, False)
            mojisuu(2) = PointStr.本文.Length
            PerGyo.Add(PointStr)
            PointStr = New m印刷処理.c複数行
            PointStr.本文 = m印刷処理.MakeSentence(p.サービス種別, 8, vbCrLf, False)
            mojisuu(3) = PointStr.本文.Length
            PerGyo.Add(PointStr)
            PointStr = New m印刷処理.c複数行
            PointStr.本文 = m印刷処理.MakeSentence(p.事業所, 8, vbCrLf, False)
            mojisuu(4) = PointStr.本文.Length
            PerGyo.Add(PointStr)
            PointStr = New m印刷処理.c複数行
            PointStr.本文 = m印刷処理.MakeSentence(p.期間, 8, vbCrLf, False)
            mojisuu(5) = PointStr.本文.Length
            PerGyo.Add(PointStr)

            '行数
            For Each num As Integer In mojisuu
                If num > gyousuuMax Then
                    gyousuuMax = num
                End If
            Next

            ' 行数 is set to gyousuuMax − 1, the line count when counting from index 1 (3 in the
            ' example above).
            For Each s As m印刷処理.c複数行 In PerGyo
                s.行数 = gyousuuMax - 1
            Next
            ' Resizing both arrays to upper bound gyousuuMax − 1 gives every column the same
            ' length (4 in the example), padding with Nothing. PrintPointBody needs this so all
            ' six frames of a row get the same height. If every array is empty, the upper bound
            ' becomes −1 and the arrays stay empty.
            For Each s As m印刷処理.c複数行 In PerGyo
                ReDim Preserve s.見出し(gyousuuMax - 1)
                ReDim Preserve s.本文(gyousuuMax - 1)
            Next
            PointListOfList.Add(PerGyo)
        Next
        '２．印刷データをページに分割
        Dim PointListOfListOfList As List(Of List(Of List(Of m印刷処理.c複数行))) = m印刷処理.ChangePageList(PointListOfList, 30, 29 + 27, True)
        'コピーの基本となるCellを作成
        Dim cx_ As Short = PrintableSize.Width

        PrintDataListTmp = New List(Of c印刷_Cell)
        PageNo = 0
        ' The header must run first on each page because it sets GyoKaisuMax, the top of the first
        ' row, and FooterTop. Each PrintPointBody call then advances GyoKaisuMax to the bottom of
        ' its row, and the footer receives FooterTop.
        For Each PerPage As List(Of List(Of m印刷処理.c複数行)) In PointListOfListOfList
            PageNo += 1
            PrintDataListTmp = New List(Of c印刷_Cell)
            Call PrintPointHeader(printType, PageNo, K1Data, PrintDataListTmp, GyoKaisuMax, FooterTop, cx_)
            '本文
            GyoKaisu = 0
            For Each PerGyo In PerPage
                ' GyoKaisu counts rows within the page starting at 1 and restarts on each new
                ' page.
                GyoKaisu += 1
                Call PrintPointBody(printType, PageNo, PrintDataListTmp, GyoKaisuMax, PerGyo, GyoKaisu, cx_)
            Next
            Call PrintPointFooter(printType, PageNo, PrintDataListTmp, K1Data, FooterTop, cx_)
            PrintDataListOfList.Add(PrintDataListTmp)
        Next

    End Sub

    ''' <summary>
    ''' On page 1 this draws a status block and then the column header row at top 570; on later
    ''' pages only the header row is drawn, at top 50. It returns the header-row bottom through
    ''' RefTop and a footer top 1400 below that through FooterTop.
    ''' </summary>
    Private Sub PrintPointHeader(printType As Integer, PageNo As Integer, kd1 As cデータ_予防計画書_基本情報1, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByRef FooterTop As Integer, printWidth As Integer)
        Dim l As Integer = 0
        Dim pd As c印刷_Cell = Nothing
        Dim pdTmp As c印刷_Cell = Nothing
        Dim HeaderTop As Integer
        HeaderTop = 50  'ヘッダーの上から位置

        If PageNo = 1 Then
            pd = New c印刷_Cell
            pdList.Add(pd)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = True
                .NoFrame = False
                .Text1 = ""
                .TextAlignH = en.印刷セル_テキスト印刷位置.Center
                .left = l
                .top = HeaderTop
                .height = 80
                .width = 450
            End With

            '初回・紹介・継続の部分
            pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
            With pdTmp
                .left = .left + 20
                .width = 100
                .NoFrame = True
                .FontBold = False
                .Text1 = "初回"
                ' 初回, 紹介 and 継続 are tested independently, so several labels, or none, may be
                ' circled.
                If kd1.初回 Then
                    .WithCircle = 40
                Else
                    .WithCircle = 0
                End If
            End With
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.右, 1)
            With pdTmp
                .width = 50
                .Text1 = "・"
            End With
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.右, 1)
            With pdTmp
                .width = 100
                .Text1 = "紹介"
                If kd1.紹介 Then
                    .WithCircle = 40
                Else
                    .WithCircle = 0
                End If
            End With
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.右, 1)
            With pdTmp
                .width = 50
                .Text1 = "・"
            End With
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.右, 1)
            With pdTmp
                .width = 100
                .Text1 = "継続"
                If kd1.継続 Then
                    .WithCircle = 40
                Else
                    .WithCircle = 0
                End If
            End With

            '空白
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
            With pd
                .width = 400
            End With

            '認定済み・申請中の部分
            pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
            With pdTmp
                .left = .left + 20
                .width = 150
                .NoFrame = True
                .FontBold = False
                .Text1 = "認定済み"
                ' 申請区分 is compared by exact string; any other value circles neither label.
                If kd1.申請区分 = "認定済み" Then
                    .WithCircle = 40
                Else
                    .WithCircle = 0
                End If
            End With
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.右, 1)
            With pdTmp
                .width = 50
                .Text1 = "・"
            End With
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.右, 1)
            With pdTmp
                .width = 150
                .Text1 = "申請中"
                If kd1.申請区分 = "申請中" Then
                    .WithCircle = 40
                Else
                    .WithCircle = 0
                End If
            End With

            '空白
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
            ' The third box grows by 50 to height 130 and widens to 500 to fit 12-point text.
            With pd
                .height = .height + 50
                .width = 500
            End With

            '事業対象者・要支援1・2の部分
            pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
            ' For 事業対象者 only that label is printed, with no WithCircle set here. Otherwise both
            ' 要支援 labels appear, and the one whose 要介護度 value matches 要支援１ or 要支援２ gets a circle
            ' of 50; the compared values use full-width digits while the printed labels use
            ' half-width ones.
            If kd1.要介護度 = "事業対象者" Then
                With pdTmp
                    .left = .left + 20
                    .width = 200
                    .NoFrame = True
                    .Fontsize = 12
                    .FontBold = False
                    .Text1 = "事業対象者"
                End With
            Else
                With pdTmp
                    .left = .left + 20
                    .width = 200
                    .NoFrame = True
                    .Fontsize = 12
                    .FontBold = False
                    .Text1 = "要支援1"
                    If kd1.要介護度 = "要支援１" Then
                        .WithCircle = 50
                    Else
                        .WithCircle = 0
                    End If
                End With
                pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.右, 1)
                With pdTmp
                    .width = 50
                    .Text1 = "・"
                End With
                pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.右, 1)
                With pdTmp
                    .width = 200
                    .Text1 = "要支援2"
                    If kd1.要介護度 = "要支援２" Then
                        .WithCircle = 50
                    Else
                        .WithCircle = 0
                    End If
                End With
            End If

            '地域支援事業
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
            With pd
                .width = 400
                .Fontsize = 12
                .FontBold = False
                .Text1 = "地域支援事業"
                ' The 地域支援事業 cell is circled only when its flag is True, independently of the
                ' care-level labels.
                If kd1.地域支援事業 = True Then
                    .WithCircle = 50
                Else
                    .WithCircle = 0
                End If
            End With

            ' Page 1 starts the header row at 570, below the status block; later pages start it at
            ' 50.
            RefTop = 570
        Else
            RefTop = 50
        End If

        ' These widths total 1820 and are repeated in PrintPointBody in the same column order, so
        ' header and body columns line up only while both sets stay equal.
        Dim cx1size1 As Integer = 340
        Dim cx2size1 As Integer = 340
        Dim cx4size1 As Integer = 330
        Dim cx3size1 As Integer = 275
        Dim cx5size1 As Integer = 270
        Dim cx6size1 As Integer = 265

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .NoFrame = False
            .Text1 = "目標についての"
            .Text2 = "支援のポイント"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .height = 70
            .width = cx1size1
            .top = RefTop
        End With
        ' The "支援計画" title bar is moved up 30 from the copied top and given height 30, spanning
        ' printWidth, so it sits directly above the header row.
        pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
        With pdTmp
            .Text1 = "支援計画"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .top = pdTmp.top - 30
            .height = 30
            .width = printWidth
        End With
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .width = cx2size1
            .Text1 = ""
        End With
        pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
        With pdTmp
            .Fontsize = 6
            .FontName = "ＭＳ ゴシック"
            .top = pdTmp.top + 5
            .NoFrame = True
            .Text1 = "本人等のセルフケアや家族の支援"
            .height = 30
        End With
        pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
        pdTmp.Text1 = "・インフォーマルサービス"
        pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
        pdTmp.Text1 = ""
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .width = cx4size1
            .Text1 = ""
        End With
        pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
        With pdTmp
            .top = pdTmp.top + 5
            .NoFrame = True
            .Text1 = "介護保険サービス"
            .height = 30
        End With
        pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
        pdTmp.Text1 = "または地域支援事業"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            ' Font size 15 is set on the サービス種別 cell; the 事業所 and 期間 copies change only their
            ' width and text.
            .Fontsize = 15
            .width = cx3size1
            .Text1 = "サービス種別"
        End With
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .width = cx5size1
            .Text1 = "事業所"
        End With
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .width = cx6size1
            .Text1 = "期間"
        End With

        ' RefTop becomes the bottom of the header row and FooterTop sits 1400 below it. For
        ' example, page 1 gives 570 + 70 = 640 and a FooterTop of 2040, while later pages give 120
        ' and 1520.
        RefTop = pd.top + pd.height
        FooterTop = pd.top + pd.height + 1400
    End Sub

    ''' <summary>
    ''' Draws one table row as six framed column cells from left to right, each with frameless text
    ''' lines. It advances RefTop to the row bottom so the next call starts directly below. StrList
    ''' must hold six items in the order built by PrintPointGyo.
    ''' </summary>
    Private Sub PrintPointBody(printType As Integer, PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)
        Dim Top As Integer = RefTop


        Dim l As Integer = 0
        Dim pd As c印刷_Cell = Nothing
        Dim pdTmp As c印刷_Cell = Nothing

        Dim cx1size1 As Integer = 340
        Dim cx2size1 As Integer = 340
        Dim cx4size1 As Integer = 330
        Dim cx3size1 As Integer = 275
        Dim cx5size1 As Integer = 270
        Dim cx6size1 As Integer = 265

        Dim PrintStr() As String

        PrintStr = StrList(0).本文
        ' Padding to upper bound 1 ensures PrintStr(1) exists even when wrapping produced zero or
        ' one element. Such a column gets a 50-high frame holding one blank line.
        If PrintStr.Length <= 1 Then ReDim Preserve PrintStr(1)
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            If printType = 1 Then
                .top = RefTop
            Else
                .top = RefTop
            End If
            .left = l
            ' Frame height is 40 per line plus a 10 top margin. For example, a 4-element array
            ' holds 3 lines and gives 3 × 40 + 10 = 130.
            .height = (PrintStr.Length - 1) * 40 + 10
            .width = cx1size1
        End With
        ' RefTop is advanced from the first column only. The other columns are assumed to have the
        ' same height because PrintPointGyo padded every array to the same length.
        RefTop = pd.top + pd.height
        pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
        With pdTmp
            .NoFrame = True
            .Text1 = PrintStr(1)
            .top = .top + 10
            .left = .left
            .height = 40
        End With
        ' Every line after the first is a 上-direction copy of the previous line cell, 40 high.
        For i = 2 To PrintStr.Length - 1
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
            pdTmp.Text1 = PrintStr(i)
        Next

        PrintStr = StrList(1).本文
        If PrintStr.Length <= 1 Then ReDim Preserve PrintStr(1)
        ' Each following column frame is a right-direction copy with only its width changed; its
        ' height is not recomputed from that column's own text.
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .width = cx2size1
        End With
        pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
        With pdTmp
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = PrintStr(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .top = .top + 10
            .left = .left
            .height = 40
        End With
        For i = 2 To PrintStr.Length - 1
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
            pdTmp.Text1 = PrintStr(i)
        Next

        PrintStr = StrList(2).本文
        If PrintStr.Length <= 1 Then ReDim Preserve PrintStr(1)
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .width = cx4size1
        End With
        pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
        With pdTmp
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = PrintStr(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .top = .top + 10
            ' Text in the insurance-service column is shifted 5 to the left, unlike the other
            ' columns.
            .left = .left - 5
            .height = 40
        End With
        For i = 2 To PrintStr.Length - 1
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
            pdTmp.Text1 = PrintStr(i)
        Next


        PrintStr = StrList(3).本文
        If PrintStr.Length <= 1 Then ReDim Preserve PrintStr(1)
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .width = cx3size1
        End With
        pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
        With pdTmp
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = PrintStr(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .top = .top + 10
            .left = .left
            .height = 40
        End With
        For i = 2 To PrintStr.Length - 1
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
            pdTmp.Text1 = PrintStr(i)
        Next

        PrintStr = StrList(4).本文
        If PrintStr.Length <= 1 Then ReDim Preserve PrintStr(1)
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .width = cx5size1
        End With
        pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
        With pdTmp
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = PrintStr(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .top = .top + 10
            .left = .left
            .height = 40
        End With
        For i = 2 To PrintStr.Length - 1
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
            pdTmp.Text1 = PrintStr(i)
        Next

        ' The period column is the last of the six and takes the narrowest width, 265.
        PrintStr = StrList(5).本文
        If PrintStr.Length <= 1 Then ReDim Preserve PrintStr(1)
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .width = cx6size1
        End With
        pdTmp = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)
        With pdTmp
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = PrintStr(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .top = .top + 10
            .left = .left
            .height = 40
        End With
        For i = 2 To PrintStr.Length - 1
            pdTmp = pdTmp.CellCopy(pdTmp, pdList, en.印刷セル_コピー方向.上, 1)
            pdTmp.Text1 = PrintStr(i)
        Next
    End Sub

#End Region

End Class
