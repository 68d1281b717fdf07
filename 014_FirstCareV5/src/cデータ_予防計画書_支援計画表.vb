' Lays out the preventive-care support plan table as lists of c印刷_Cell objects, one list per
' printed page, built from the plan's text fields and its assessment, goal and point row arrays.
' PrintA3_通常 is the entry point. It wraps every column of each row into line arrays and pads the
' columns of a row to a common line count. It then paginates each of the three sections on its own
' and pads them all to the same page count. For each page it calls the header printers, prints the
' three sections side by side from the same top, draws frames from the collected bottoms, and adds
' both footers. The row arrays and width fields are instance state that these methods read, so
' they must be filled before printing.
Imports FCLib

Partial Public Class cデータ_予防計画書_支援計画表
    Inherits cデータ_基本

    Public 計画書番号 As Integer
    Public FK_利用者 As String
    ''' <summary>
    ''' The footer wraps this text at 40 per line and prints at most three lines of it; any further
    ''' lines are dropped.
    ''' </summary>
    Public 今後の方針 As String
    ''' <summary>
    ''' The footer wraps this text at 20 per line and prints at most three lines in the opinion
    ''' area.
    ''' </summary>
    Public 包括_意見 As String
    ''' <summary>
    ''' The footer wraps this text at 40 per line and prints at most four lines inside the
    ''' bold-framed box.
    ''' </summary>
    Public 総合的な方針 As String

    ' A plan not yet loaded has no rows (LoadData reads them), as the screen's 新規 and page opening show it.
    Private _詳細_アセスメント行データ() As cデータ_予防支援計画_アセスメント行 = {}
    Private _詳細_目標行データ() As cデータ_予防支援計画_目標行 = {}
    Private _詳細_ポイント行データ() As cデータ_予防支援計画_ポイント行 = {}

    ''' <summary>
    ''' Column widths in print units. The first three widths place the assessment columns. Their sum
    ''' is the left edge of the goal section. Adding the goal widths to that gives the left edge of
    ''' the point section.
    ''' </summary>
    Private AsesuWidthDbl As Integer
    Private IyokuWidthDbl As Integer
    Private RyouikiWidthDbl As Integer
    Private kadaiWidthDbl As Integer
    Private MokuhyoWidthDbl As Integer
    Private IkouDblWid As Integer
    Private MokuhyouDblWid As Integer
    Private PointDblWid As Integer
    Private InformalDblWid As Integer
    Private SeiviceDblWid As Integer
    Private SyubetuDblWid As Integer
    Private JigyosyoDblWid As Integer
    Private KikanDblWid As Integer

#Region "A4ダブル"

    ''' <summary>
    ''' Adds the lower page blocks to pdList. On the left is a heading with up to three lines of
    ''' 今後の方針, then a 地域包括支援センター box with an opinion area and a confirmation stamp area beside it.
    ''' On the right are the overall-policy box and the consent box with its fixed sentence and
    ''' date/name/seal line. Each block is chained from a starting cell through CellCopy, so
    ''' changing one cell's height moves the cells copied below it.
    ''' </summary>
    Private Sub PrintA4Doulbe_Second_Footer(printType As Integer, PageNo As Integer, pdList As List(Of c印刷_Cell), kd1 As cデータ_予防計画書_基本情報1, ByRef FooterTop As Integer, printWidth As Integer, Optional RefWid As Integer = 0)

        Dim str() As String
        Dim PrintCell As c印刷_Cell
        Dim CsN As Integer
        Dim RefLeft As Integer
        Dim RefTop As Integer = FooterTop

        Dim fontSize1 As Integer
        Dim fontSize2 As Integer
        Dim infont As Integer

        Dim movWidth As Integer
        Dim RefTop1 As Integer
        Dim refLeft1 As Integer

        RefLeft = RefWid

        ' The vertical start is fixed at 2090. The horizontal start comes from RefWid, which
        ' PrintA3_通常 takes from its header calls.
        RefTop = 2090
        fontSize1 = 6
        fontSize2 = 7
        infont = 7

        movWidth = 100
        RefTop1 = 900
        refLeft1 = 0


        Dim AddLeft1 As Integer = 930
        Dim AddTop1 As Integer = 140
        Dim FooterLeft As Integer = 890
        Dim FooterLeft1 As Integer = 650
        ' The A3 layout shifts the left block 330 to the left and raises font sizes by 1 to 2. It
        ' also widens the gaps: the right block starts at 930+290=1220 instead of 930, and the
        ' overall-policy box grows to 1170 wide.
        If isA3印刷 Then
            RefLeft = RefLeft - 330
            fontSize1 = 8
            fontSize2 = 9
            infont = 8
            movWidth = movWidth + 20
            RefTop1 = 1200
            refLeft1 = refLeft1 + 5

            FooterLeft1 = 950


            AddLeft1 = 930 + 290
            AddTop1 = 140 + 20
            FooterLeft = 890 + 280
        End If

        PrintCell = New c印刷_Cell
        pdList.Add(PrintCell)
        With PrintCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .NoFrame = True
            .Text1 = "【本来行うべき支援が実施できない場合】"
            .Text2 = " 妥当な支援の実施に向けた方針"


            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            .left = RefLeft
            .top = RefTop
            .height = 30 * 3

            .width = 300


        End With
        ' The framed box for the policy text; its height is movWidth (100, or 120 on A3) and its
        ' width is RefTop1 (900, or 1200 on A3).
        PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
        With PrintCell
            .NoFrame = False
            .height = movWidth
            .width = RefTop1
        End With

        ' Line text is read from index 1 upward. ReDim Preserve to 3 makes indexes 1 to 3 always
        ' exist, even when the text wraps to fewer lines, and cuts off anything after the third
        ' line.
        str = m印刷処理.MakeSentence(今後の方針, 40, vbCrLf, False)
        ReDim Preserve str(3)

        Dim DelCell As c印刷_Cell
        ' The text lines are copied from the box and then re-styled as frameless, non-bold lines
        ' starting 5 below its top. Each line is 30 tall, or 35 on A3.
        DelCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向競合削除, 1)

        With PrintCell
            .Fontsize = fontSize1
            .FontBold = False
            .NoFrame = True
            .top = .top + 5
            .Text1 = str(1)
            .left = RefLeft
            .height = 30 + refLeft1
        End With
        PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
        PrintCell.Text1 = str(2)
        PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
        PrintCell.Text1 = str(3)
        PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
        With PrintCell
            .Fontsize = 9
            .NoFrame = False
            .Text1 = "地域包括"
            .Text2 = "支援センター"
            .top = .top + 40
            ' The box is 60+130+30+90 = 310 tall and sits 40 below the last policy line.
            .height = 60 + 130 + 30 + 90
            .width = 250
        End With

        ' The opinion area is placed to the right of the center box and is 210 tall. The
        ' confirmation area below it is 100 tall, so together they span the box's 310.
        Dim PrintCell1 As c印刷_Cell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.右横, 1)
        With PrintCell1
            .width = FooterLeft1
            .height = 210
        End With
        DelCell = PrintCell1.CellCopy(PrintCell1, pdList, en.印刷セル_コピー方向.下方向競合削除, 1)

        With DelCell
            .Fontsize = 9
            .Text1 = "【意見】"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            .NoFrame = True
            .height = 50
        End With

        str = m印刷処理.MakeSentence(包括_意見, 20, vbCrLf, False)
        ReDim Preserve str(4)
        DelCell = DelCell.CellCopy(DelCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
        With DelCell
            .height = 30 + refLeft1
            .NoFrame = True
            .FontBold = False
            .Fontsize = fontSize2
            .Text1 = str(1)
        End With
        DelCell = DelCell.CellCopy(DelCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
        DelCell.Text1 = str(2)
        DelCell = DelCell.CellCopy(DelCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
        DelCell.Text1 = str(3)

        PrintCell1 = PrintCell1.CellCopy(PrintCell1, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
        With PrintCell1
            .width = FooterLeft1
            .height = 100
        End With
        PrintCell1 = PrintCell1.CellCopy(PrintCell1, pdList, en.印刷セル_コピー方向.下方向競合削除, 1)
        With PrintCell1
            .NoFrame = True
            .Fontsize = 7
            .Text1 = "【確認印】"
            .height = 50
        End With


        PrintCell1 = PrintCell1.CellCopy(PrintCell1, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
        With PrintCell1
            ' The center's name is filled in only when the ini switch that suppresses the
            ' confirmation stamp is off.
            If PropIni.予防支援計画表_確認印印刷しない = False Then
                .Text1 = Get包括名称FromKey(kd1.包括_名称)
                .Fontsize = infont
            End If
        End With

        PrintCell = New c印刷_Cell
        pdList.Add(PrintCell)
        With PrintCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .NoFrame = True
            .Text1 = "総合的な方針：生活不活発病の改善・予防のポイント"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            ' The right block shares the footer's top but starts AddLeft1 to the right of the left
            ' block.
            .left = RefLeft + AddLeft1
            .top = RefTop

            .height = 30 * 1 + 20

            .width = 300


        End With

        PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
        With PrintCell
            .NoFrame = False
            .FrameBold = 5
            .Text1 = ""

            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            ' The bold frame (FrameBold 5) is AddTop1 tall: 140, or 160 on A3. Up to four 30-high
            ' text lines fit inside it, starting 10 below its top.
            .height = AddTop1
            .width = FooterLeft
        End With


        str = m印刷処理.MakeSentence(総合的な方針, 40, vbCrLf, False)
        ReDim Preserve str(4)

        DelCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向競合削除, 1)

        With DelCell
            .Fontsize = fontSize1
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .top = .top + 10
            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            .height = 30 + refLeft1
        End With

        For CsN = 2 To 4
            DelCell = DelCell.CellCopy(DelCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
            DelCell.Text1 = str(CsN)
        Next

        PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)

        With PrintCell
            .Fontsize = 9
            .FontBold = True
            .NoFrame = True
            .Text1 = "計画に関する同意"
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .height = 30 * 2
            .width = 300

        End With

        ' The consent box is 30*10-20 = 280 tall and 870 wide. The next two cells are laid inside
        ' it.
        PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
        With PrintCell
            .Fontsize = 10
            .FontBold = True
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            .height = 30 * 10 - 20
            .width = 870
        End With


        PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向競合削除, 1)
        With PrintCell
            .Fontsize = 8
            .FontBold = True
            .NoFrame = True
            ' The consent sentence comes from cached initial settings, not from this plan.
            .Text1 = mCashManager.m初期値情報.予防サービス計画_支援計画表_利用者同意欄文章
            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            .left = .left + 10
            .top = .top + 50
            .height = 60
            .width = 870
        End With


        PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
        With PrintCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .FontBold = True
            .WithUnderLine = 1
            .NoFrame = True
            ' The 34 spaces leave an underlined gap for the signer's name between 氏名 and 印.
            .Text1 = "　　　　年　　月　　日　氏名" & Space(34) & "印"
            .top = .top + 50
            .height = 60
            .width = 870
        End With


        ' The page label is printed only outside A3 mode. This test reads m印刷処理.IsA3, while the
        ' layout branch above reads isA3印刷.
        If m印刷処理.IsA3 = False Then
            PrintCell = New c印刷_Cell
            pdList.Add(PrintCell)
            With PrintCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = True
                .NoFrame = True
                .Text1 = "支援計画書"
                If PropIni_.Is予防サービス計画印刷_原案印刷 Then
                    .Text1 = .Text1 & "（原案）"
                End If
                ' The label joins the page marker, the user's name as returned by Get個人情報保護用_利用者名,
                ' and the plan number. It is right-aligned at left 1770 with width 0.
                .Text1 = .Text1 & "　２／２" & Space(2) & サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(kd1.FK_利用者) & " 様" & Space(2) & "No:" & kd1.計画書番号

                .TextAlignH = en.印刷セル_テキスト印刷位置.右よせ
                .left = 1770
                .top = 2730
                .height = 50
                .width = 0
            End With
        End If

    End Sub

    ''' <summary>
    ''' Looks up the cached service office for Key and returns the name that GetKobetuMeisyo gives
    ''' for index 46. It is used for the stamp area in the second footer.
    ''' </summary>
    Private Function Get包括名称FromKey(Key As String) As String
        Dim cスニーカー As cCashJigyosyo
        Dim RefName As String
        cスニーカー = mCashManager.Get_サービス事業所情報_PK_Key(Key)
        RefName = cスニーカー.GetKobetuMeisyo(46)
        Return RefName
    End Function

    ''' <summary>
    ''' Builds one c印刷_Cell list per page and appends each to PrintDataListOfList. The number of
    ''' pages is the largest page count among the three sections.
    ''' </summary>
    Public Sub PrintA3_通常(printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), K1Data As cデータ_予防計画書_基本情報1)


#Region "変数定義"

        Dim RefHeigth As Integer

        Dim QFontA1 As Integer
        Dim QFontB1 As Integer
        Dim QFontC1 As Integer

        Dim QFontA2 As Integer
        Dim QFontB2 As Integer
        Dim QFontC2 As Integer
        Dim QFontD2 As Integer

        Dim QFontA3 As Integer
        Dim QFontB3 As Integer
        Dim QFontC3 As Integer
        Dim QFontD3 As Integer
        Dim QFontE3 As Integer
        Dim QFontF3 As Integer

        ' These values are the per-line wrap widths passed to MakeSentence for each column. The
        ' large-font setting uses narrower widths, for example 13 instead of 20 for the assessment
        ' column, so bigger text still fits the same column widths.
        If PropIni.計画書_予防_支援計画フォント大 Then
            QFontA1 = 13
            QFontB1 = 10
            QFontC1 = 11
            QFontA2 = 8
            QFontB2 = 12
            QFontC2 = 9
            QFontD2 = 6
            QFontA3 = 6
            QFontB3 = 6
            QFontC3 = 6
            QFontD3 = 6
            QFontE3 = 6
            QFontF3 = 6
        Else
            QFontA1 = 20
            QFontB1 = 15
            QFontC1 = 17
            QFontA2 = 12
            QFontB2 = 18
            QFontC2 = 14
            QFontD2 = 10
            QFontA3 = 10
            QFontB3 = 10
            QFontC3 = 10
            QFontD3 = 9
            QFontE3 = 9
            QFontF3 = 9
        End If

        ' Holds one entry per section. Each entry is that section's page list, each page is a list
        ' of rows, and each row is a list of column line arrays.
        Dim ScrArraAsesu() As List(Of List(Of List(Of m印刷処理.c複数行)))

        Dim Q3 As Integer

#End Region

#Region "各要素へ改行コード追加"

        Dim TitleArraylist1 As New List(Of List(Of m印刷処理.c複数行))
        Dim TitleArrayList As New List(Of m印刷処理.c複数行)
        Dim TitleArray() As List(Of List(Of m印刷処理.c複数行))
        Dim TitleBytecntint() As Integer
        Dim TitleByte As Integer
        Dim Bytecnt As New m印刷処理.c複数行
        Dim GyoSu As Integer = 0

#Region "アセスメント"
        Dim _詳細_アセスメント行Data As cデータ_予防支援計画_アセスメント行
        For Each _詳細_アセスメント行Data In _詳細_アセスメント行データ
            TitleArrayList = New List(Of m印刷処理.c複数行)
            ReDim TitleBytecntint(2)
            GyoSu = 0
            Bytecnt = New m印刷処理.c複数行
            ' A leading Chr(13) marks the title line; Print_A3_アセスメント draws a gray band when it
            ' sees it. A title over (QFontA1-1)*2 bytes (38 bytes at width 20) gets one line break
            ' before the body, and a shorter one gets two. In both cases the body is expected to
            ' start after the two-line band.
            If fc.s文字関係.ByteLengthFromString(_詳細_アセスメント行Data.アセスメント題名) > ((QFontA1 - 1) * 2) Then
                Bytecnt.本文 = m印刷処理.MakeSentence(Chr(13) & _詳細_アセスメント行Data.アセスメント題名 & vbCrLf & _詳細_アセスメント行Data.アセスメント, QFontA1, vbCrLf, False)
            Else
                Bytecnt.本文 = m印刷処理.MakeSentence(Chr(13) & _詳細_アセスメント行Data.アセスメント題名 & vbCrLf & vbCrLf & _詳細_アセスメント行Data.アセスメント, QFontA1, vbCrLf, False)
            End If

            TitleBytecntint(0) = Bytecnt.本文.Length
            TitleArrayList.Add(Bytecnt)


            Bytecnt = New m印刷処理.c複数行
            Bytecnt.本文 = m印刷処理.MakeSentence(_詳細_アセスメント行Data.意欲意向, QFontB1, vbCrLf, False)

            TitleBytecntint(1) = Bytecnt.本文.Length

            TitleArrayList.Add(Bytecnt)
            Dim embun1 As String
            Dim embun2 As String
            ' The selected value gets a filled box and the other an empty one. A value other than
            ' 有 or 無 leaves both boxes empty.
            If _詳細_アセスメント行Data.課題_有無 = "有" Then
                embun1 = "■有"
            Else
                embun1 = "□有"
            End If

            If _詳細_アセスメント行Data.課題_有無 = "無" Then
                embun2 = "■無"
            Else
                embun2 = "□無"
            End If

            Bytecnt = New m印刷処理.c複数行
            Bytecnt.本文 = m印刷処理.MakeSentence(Space(2) & embun1 & Space(4) & embun2 & vbCrLf & _詳細_アセスメント行Data.課題, QFontC1, vbCrLf, False)

            TitleBytecntint(2) = Bytecnt.本文.Length

            TitleArrayList.Add(Bytecnt)


            ' GyoSu becomes the longest column's array length. Every column of the row is then
            ' resized to that length, so all columns of a row print the same number of lines. For
            ' example, lengths 3, 5 and 2 give GyoSu 5 and 行数 4, and the shorter arrays are padded
            ' with Nothing.
            For Each TitleByte In TitleBytecntint
                If TitleByte > GyoSu Then
                    GyoSu = TitleByte
                End If
            Next

            For Each Bytecnt In TitleArrayList
                Bytecnt.行数 = GyoSu - 1
            Next
            For Each Bytecnt In TitleArrayList
                ReDim Preserve Bytecnt.見出し(GyoSu - 1)
                ReDim Preserve Bytecnt.本文(GyoSu - 1)
            Next

            TitleArraylist1.Add(TitleArrayList)

        Next

#End Region

#Region "目標及びサービス内容"
        Dim _詳細_目標行Data As cデータ_予防支援計画_目標行
        Dim TitleArraylist2 As List(Of List(Of m印刷処理.c複数行))
        TitleArraylist2 = New List(Of List(Of m印刷処理.c複数行))

        ' Goal rows follow the same pattern with four columns: wrap each column, take the longest
        ' length, and pad the others to it.
        For Each _詳細_目標行Data In _詳細_目標行データ
            TitleArrayList = New List(Of m印刷処理.c複数行)
            ReDim TitleBytecntint(3)
            GyoSu = 0
            Bytecnt = New m印刷処理.c複数行
            Bytecnt.本文 = m印刷処理.MakeSentence(_詳細_目標行Data.課題, QFontA2, vbCrLf, False)
            TitleBytecntint(0) = Bytecnt.本文.Length
            TitleArrayList.Add(Bytecnt)

            Bytecnt = New m印刷処理.c複数行
            Bytecnt.本文 = m印刷処理.MakeSentence(_詳細_目標行Data.具体策, QFontB2, vbCrLf, False)
            TitleBytecntint(1) = Bytecnt.本文.Length
            TitleArrayList.Add(Bytecnt)

            Bytecnt = New m印刷処理.c複数行
            Bytecnt.本文 = m印刷処理.MakeSentence(_詳細_目標行Data.意向, QFontC2, vbCrLf, False)
            TitleBytecntint(2) = Bytecnt.本文.Length
            TitleArrayList.Add(Bytecnt)

            Bytecnt = New m印刷処理.c複数行
            Bytecnt.本文 = m印刷処理.MakeSentence(_詳細_目標行Data.目標, QFontD2, vbCrLf, False)
            TitleBytecntint(3) = Bytecnt.本文.Length
            TitleArrayList.Add(Bytecnt)

            For Each TitleByte In TitleBytecntint
                If TitleByte > GyoSu Then
                    GyoSu = TitleByte
                End If
            Next

            For Each Bytecnt In TitleArrayList
                Bytecnt.行数 = GyoSu - 1
            Next

            For Each Bytecnt In TitleArrayList
                ReDim Preserve Bytecnt.見出し(GyoSu - 1)
                ReDim Preserve Bytecnt.本文(GyoSu - 1)
            Next

            TitleArraylist2.Add(TitleArrayList)



        Next

#End Region

#Region "総合的な方針"

        Dim TitleArraylist3 As List(Of List(Of m印刷処理.c複数行))
        TitleArraylist3 = New List(Of List(Of m印刷処理.c複数行))
        Dim _詳細_ポイント行Data As cデータ_予防支援計画_ポイント行
        ' Point rows follow the same pattern with six columns, all wrapped at the QFont*3 widths.
        For Each _詳細_ポイント行Data In _詳細_ポイント行データ
            TitleArrayList = New List(Of m印刷処理.c複数行)
            ReDim TitleBytecntint(5)
            GyoSu = 0
            Bytecnt = New m印刷処理.c複数行
            Bytecnt.本文 = m印刷処理.MakeSentence(_詳細_ポイント行Data.支援ポイント, QFontA3, vbCrLf, False)
            TitleBytecntint(0) = Bytecnt.本文.Length
            TitleArrayList.Add(Bytecnt)

            Bytecnt = New m印刷処理.c複数行
            Bytecnt.本文 = m印刷処理.MakeSentence(_詳細_ポイント行Data.インフォーマル, QFontB3, vbCrLf, False)
            TitleBytecntint(1) = Bytecnt.本文.Length
            TitleArrayList.Add(Bytecnt)

            Bytecnt = New m印刷処理.c複数行
            Bytecnt.本文 = m印刷処理.MakeSentence(_詳細_ポイント行Data.介護保険, QFontC3, vbCrLf, False)
            TitleBytecntint(2) = Bytecnt.本文.Length
            TitleArrayList.Add(Bytecnt)

            Bytecnt = New m印刷処理.c複数行
            Bytecnt.本文 = m印刷処理.MakeSentence(_詳細_ポイント行Data.サービス種別, QFontD3, vbCrLf, False)
            TitleBytecntint(3) = Bytecnt.本文.Length
            TitleArrayList.Add(Bytecnt)

            Bytecnt = New m印刷処理.c複数行

            Bytecnt.本文 = m印刷処理.MakeSentence(_詳細_ポイント行Data.事業所, QFontE3, vbCrLf, False)
            TitleBytecntint(4) = Bytecnt.本文.Length
            TitleArrayList.Add(Bytecnt)

            Bytecnt = New m印刷処理.c複数行
            Bytecnt.本文 = m印刷処理.MakeSentence(_詳細_ポイント行Data.期間, QFontF3, vbCrLf, False)
            TitleBytecntint(5) = Bytecnt.本文.Length
            TitleArrayList.Add(Bytecnt)

            For Each TitleByte In TitleBytecntint
                If TitleByte > GyoSu Then
                    GyoSu = TitleByte
                End If
            Next

            For Each Bytecnt In TitleArrayList
                Bytecnt.行数 = GyoSu - 1
            Next

            For Each Bytecnt In TitleArrayList
                ReDim Preserve Bytecnt.見出し(GyoSu - 1)
                ReDim Preserve Bytecnt.本文(GyoSu - 1)
            Next

            TitleArraylist3.Add(TitleArrayList)

        Next

#End Region

#End Region

        ReDim ScrArraAsesu(2)

        ' The section order (0 assessment, 1 goal, 2 point) is fixed. The Select Case below
        ' depends on it to choose the row printer and the left offset.
        TitleArray = New List(Of List(Of m印刷処理.c複数行))() {TitleArraylist1, TitleArraylist2, TitleArraylist3}


        For tmpCntAsesu = 0 To 2

            ' Each section is split into pages separately. The pagination arguments are 35 in
            ' large-font mode and 48 otherwise.
            If FCLib.PropIni.計画書_予防_支援計画フォント大 Then
                ScrArraAsesu(tmpCntAsesu) = m印刷処理.ChangePageList(TitleArray(tmpCntAsesu), 35, 35, True)
            Else
                ScrArraAsesu(tmpCntAsesu) = m印刷処理.ChangePageList(TitleArray(tmpCntAsesu), 48, 48, True)
            End If

        Next

        ' Q3 is the page count of the longest section. It starts at 0, so empty sections add
        ' nothing.
        For Each CntTmp1 In ScrArraAsesu
            If CntTmp1.Count > Q3 Then
                Q3 = CntTmp1.Count
            End If
        Next


        ' Each section's page list is padded with Nothing up to Q3 so that every section can be
        ' indexed by page number. For example, page counts 2, 1 and 3 give one padding entry to
        ' section 0 and two to section 1. When Q3 is 0, no page is produced at all.
        If Q3 > 0 Then
            For tmpCnt = 0 To ScrArraAsesu.Length - 1
                Dim ResetListArray() As List(Of List(Of m印刷処理.c複数行)) = ScrArraAsesu(tmpCnt).ToArray()
                ReDim Preserve ResetListArray(Q3 - 1)
                ScrArraAsesu(tmpCnt) = New List(Of List(Of List(Of m印刷処理.c複数行)))(ResetListArray)
            Next
        End If


        Dim CsF As Integer
        Dim CsN As Integer

        Dim Width1 As Short = CType(m印刷処理.PrintableSize.Width, Int16)

        Dim PrintCell As List(Of c印刷_Cell)
        PrintCell = New List(Of c印刷_Cell)


        ' WdD2 is the left edge of the goal section and WhHead2 is the left edge of the point
        ' section, so the three sections sit side by side.
        Dim WdD2 As Integer = AsesuWidthDbl + IyokuWidthDbl + RyouikiWidthDbl
        Dim WhHead2 As Integer = WdD2 + kadaiWidthDbl + MokuhyoWidthDbl + IkouDblWid + MokuhyouDblWid

        For NowPrintCount = 0 To Q3 - 1

            PrintCell = New List(Of c印刷_Cell)
            ' Gyousuu is the 1-based page number passed to the headers and footers.
            Dim Gyousuu As Integer = NowPrintCount + 1
            Dim TopHead As Integer
            Dim TopFoot As Integer
            Dim RefWid As Integer


            PrintA4Doulbe_First_Header(printType, Gyousuu, K1Data, PrintCell, TopHead, RefHeigth, Width1, RefWid)

            PrintA4Doulbe_Second_Header(printType, Gyousuu, K1Data, PrintCell, TopFoot, RefHeigth, Width1, RefWid)


            Dim ResetTopList As New List(Of Integer)

            ' Every section starts at TopHead. The row printer advances ResetTop past each row,
            ' and the final bottom of each section is collected for the frame drawing.
            For CsF = 0 To 2

                Dim ResetTop As Integer = TopHead
                Dim GyouCount As Integer = 1

                ' A Nothing page comes from the padding above, meaning the section has already
                ' ended. Its bottom stays at TopHead.
                If ScrArraAsesu(CsF)(NowPrintCount) IsNot Nothing Then


                    For Each StrArray1 In ScrArraAsesu(CsF)(NowPrintCount)
                        Select Case CsF
                            Case 0

                                'アセスメント
                                Print_A3_アセスメント(printType, Gyousuu, PrintCell, ResetTop, StrArray1, GyouCount, Width1)

                            Case 1
                                Print_A3_目標とポイント(printType, Gyousuu, PrintCell, ResetTop, StrArray1, GyouCount, Width1, WdD2, New Integer() {kadaiWidthDbl, MokuhyoWidthDbl, IkouDblWid, MokuhyouDblWid}, True)
                            Case 2

                                Print_A3_目標とポイント(printType, Gyousuu, PrintCell, ResetTop, StrArray1, GyouCount, Width1, WhHead2, New Integer() {PointDblWid, InformalDblWid, SeiviceDblWid, SyubetuDblWid, JigyosyoDblWid, KikanDblWid}, False)


                        End Select

                        GyouCount = GyouCount + 1
                    Next

                End If
                ResetTopList.Add(ResetTop)
            Next

            ' Frames are drawn after all rows so they can use each section's final bottom from
            ' ResetTopList.
            Call printA3_枠印刷(PrintCell, ResetTopList, TopHead)

            PrintA4Doulbe_First_Footer(printType, Gyousuu, PrintCell, K1Data, RefHeigth, Width1)

            PrintA4Doulbe_Second_Footer(printType, Gyousuu, PrintCell, K1Data, RefHeigth, Width1, RefWid)

            PrintDataListOfList.Add(PrintCell)

        Next

    End Sub

    ''' <summary>
    ''' Prints one assessment row as three framed columns at RefTop. Each column's lines are read
    ''' from index 1. RefTop is moved to the bottom of the first box, whose height is set from the
    ''' first column's line count.
    ''' </summary>
    Private Sub Print_A3_アセスメント(printType As Integer, PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)

        Dim GYH As Integer = 0
        Dim Gyo As Integer
        Dim PrintCell As c印刷_Cell
        Dim DelCell As c印刷_Cell
        Dim DmStr() As String
        Dim RefTop1 As Integer = RefTop

        Dim PrintFontSize As Integer

        ' PrintFontSize is the line pitch here: 35 in large-font mode, 25 otherwise.
        If PropIni.計画書_予防_支援計画フォント大 Then
            PrintFontSize = 35
        Else
            PrintFontSize = 25
        End If

        DmStr = StrList(0).本文

        ' Padding to index 1 makes DmStr(1) exist when the column produced no lines.
        If DmStr.Length <= 1 Then
            ReDim Preserve DmStr(1)
        End If

        PrintCell = New c印刷_Cell
        pdList.Add(PrintCell)
        With PrintCell
            .FontName = "ＭＳ ゴシック"

            If PropIni.計画書_予防_支援計画フォント大 Then
                .Fontsize = 9
            Else
                .Fontsize = 6
            End If

            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            .top = RefTop
            .left = 0
            ' Lines from index 1 on are counted, plus a 10 margin. For example, an array of length
            ' 5 at pitch 25 gives 4*25+10 = 110.
            .height = (DmStr.Length - 1) * PrintFontSize + 10
            .width = AsesuWidthDbl
        End With

        RefTop = PrintCell.top + PrintCell.height

        ' A leading vbCr marks the title line added in PrintA3_通常. It adds a gray band 2*pitch+5
        ' tall (55 at pitch 25) behind the first two lines.
        If Left(DmStr(1), 1) = vbCr Then

            DelCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向競合削除, 1)
            With DelCell
                .height = PrintFontSize * 2 + 5
                .BackColor = gグラフィック関係_Data.印刷グレー
            End With

        End If

        ' The text lines are frameless, start 10 below the box top, and are each one pitch tall.
        ' Each following line is chained below the previous one.
        DelCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向競合削除, 1)
        With DelCell
            .FontBold = False
            .NoFrame = True
            .Text1 = DmStr(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            .top = .top + 10
            .left = .left
            .height = PrintFontSize
        End With

        For Gyo = 2 To DmStr.Length - 1
            DelCell = DelCell.CellCopy(DelCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
            DelCell.Text1 = DmStr(Gyo)
        Next

        '意欲
        RefTop = PrintCell.top + PrintCell.height
        DmStr = StrList(1).本文

        If DmStr.Length <= 1 Then
            ReDim Preserve DmStr(4)
        End If


        ' The next column is copied to the right of the previous box and only its width is
        ' changed.
        PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.右横, 1)
        With PrintCell
            .width = IyokuWidthDbl
        End With

        DelCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向競合削除, 1)
        With DelCell
            .FontBold = False
            .NoFrame = True
            .Text1 = DmStr(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            .top = .top + 10
            .left = .left + 1
            .height = PrintFontSize
        End With

        For Gyo = 2 To DmStr.Length - 1
            DelCell = DelCell.CellCopy(DelCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
            DelCell.Text1 = DmStr(Gyo)
        Next


        '区域
        DmStr = StrList(2).本文

        If DmStr.Length <= 1 Then
            ReDim Preserve DmStr(4)
        End If

        PrintCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.右横, 1)
        With PrintCell
            .width = RyouikiWidthDbl
        End With


        DelCell = PrintCell.CellCopy(PrintCell, pdList, en.印刷セル_コピー方向.下方向競合削除, 1)
        With DelCell
            .FontBold = False
            .NoFrame = True
            .Text1 = DmStr(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            .top = .top + 10
            ' These lines are shifted 5 to the left of the box edge, while the previous column's
            ' lines are shifted 1 to the right.
            .left = .left - 5
            .height = PrintFontSize
        End With

        For Gyo = 2 To DmStr.Length - 1
            DelCell = DelCell.CellCopy(DelCell, pdList, en.印刷セル_コピー方向.下方向横位置, 1)
            DelCell.Text1 = DmStr(Gyo)
        Next

    End Sub
#End Region

End Class
