' Holds the request fields of a service-use application form and lays them out as print cells for
' one section of that form. printSyurui17 starts from a fixed vertical position and adds a shaded
' title band. It then works row by row: a label cell, value cells chained to its right with
' CellCopy, and a zero-height bold rule cell beneath it. The locals c, cBase and cBase2 hold the
' current cell and the anchors that the next down or line-break copy is taken from, so the order
' of the statements decides the layout. Choices are printed as text, with ● on the option matching
' the stored string and ○ on the others.
Imports FCLib

Partial Public Class cデータ_サービス計画_サービス利用申込み
    Inherits cデータ_基本

    Public 備考 As String
    ''' <summary>
    ''' Printed as one of five literal options, and only an exact match of 新規, 再レンタル, 追加, 変更 or 解約
    ''' fills a mark; any other value prints all five hollow.
    ''' </summary>
    Public 種類17_依頼区分 As String
    ''' <summary>
    ''' The two date fields give the day of each preferred delivery and are formatted by 和暦YMD. When
    ''' mAdo.isNullDate reports a date unset, a run of spaces is printed in its place so the time
    ''' still follows it.
    ''' </summary>
    Public 種類17_希望納品日_第１希望日 As DateTime
    Public 種類17_希望納品日_第２希望日 As DateTime
    ''' <summary>
    ''' Only the hour and minute of the two time fields are printed, via 時間HM with a trailing 頃; an
    ''' unset time prints as spaces.
    ''' </summary>
    Public 種類17_希望納品日_第１希望時間 As DateTime
    Public 種類17_希望納品日_第２希望時間 As DateTime
    ''' <summary>
    ''' The four numbered sets of 種目, 月額 and 品名 feed the four 希望商品 blocks in order; 月額 is a string
    ''' and is printed as it stands, with no number formatting.
    ''' </summary>
    Public 種類17_種目 As String
    Public 種類17_月額 As String
    Public 種類17_品名 As String
    Public 種類17_種目2 As String
    Public 種類17_月額2 As String
    Public 種類17_品名2 As String
    Public 種類17_種目3 As String
    Public 種類17_月額3 As String
    Public 種類17_品名3 As String
    Public 種類17_種目4 As String
    Public 種類17_月額4 As String
    Public 種類17_品名4 As String
    ''' <summary>
    ''' Matched against 戸建て, 高層住宅 and アパート; 自宅の状況_テキスト is appended after the three options whichever
    ''' of them, if any, is marked.
    ''' </summary>
    Public 種類17_自宅の状況 As String
    Public 種類17_自宅の状況_テキスト As String
    ''' <summary>
    ''' Each of the three 有無 fields is read as 有り or 無し; any other value leaves both marks hollow.
    ''' </summary>
    Public 種類17_玄関までの段差_有無 As String
    Public 種類17_エレベーター_有無 As String
    Public 種類17_周辺に狭い路地_有無 As String
    ''' <summary>
    '''   サービス等利用申込書を印刷する
    ''' </summary>
    Private Sub printSyurui17(pdList As List(Of c印刷_Cell), printWidth As Integer)

        ' Adds every cell of the section to pdList, both directly and through CellCopy, which is
        ' handed the list. Positions come from printWidth (the right end of every rule) and the
        ' margins below, and the caller sees the result only through pdList. s and s2 are reused
        ' as scratch text for each choice row.
        Dim s As String
        Dim s2 As String
        ' Equal red, green and blue components give the gray used for the band behind the title.
        Dim bkColor As System.Drawing.Color = System.Drawing.Color.FromArgb(&HD4, &HD4, &HD4)

        Dim iHeight As Integer
        Dim YY As Integer
        Dim marginLeft As Integer
        Dim marginLeft2 As Integer
        Dim marginLeft3 As Integer
        Dim marginLeft4 As Integer


        Dim OrgString(0) As String

        iHeight = 170
        marginLeft = 50
        ' The effective left margin is 30, used only by the title band; labels and the wide rules
        ' use marginLeft2 (90).
        marginLeft = 30
        marginLeft2 = 90
        marginLeft3 = 280
        marginLeft4 = 410

        ' The band width makes the band end at printWidth; for example, printWidth 2000 gives 2000
        ' − 30 = 1970.
        Dim strWidth As Integer = printWidth - marginLeft

        ' Vertical origin of the section: the first rows sit at fixed offsets from it (YY + 70 and
        ' YY + 150), and later rows follow from copied cells.
        YY = 1100
        Dim c As New c印刷_Cell
        Dim cBase As c印刷_Cell
        Dim cBase2 As c印刷_Cell
        ' The band cell has no frame, a gray fill and a height of 30, and it spans strWidth.
        pdList.Add(c)
        With c
            .NoFrame = True
            .BackColor = bkColor
            .left = marginLeft
            .top = YY
            .height = 30
            .width = strWidth
        End With
        'タイトル
        c = New c印刷_Cell
        ' The title lies over the band from marginLeft2 with a near-white fill of its own, so only
        ' the text area breaks the gray strip.
        pdList.Add(c)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True
            .BackColor = System.Drawing.Color.FromArgb(&HFE, &HFE, &HFE)
            .Text1 = "【利用申込内容】"
            .left = marginLeft2
            .top = YY
            .height = 30
            .width = 300
        End With

        'List(一段目)

        c = New c印刷_Cell
        ' The request-type label sits at YY + 70 (1170 when YY is 1100). It becomes cBase, so the
        ' rule and the next row are copied from the label, not from the value cell.
        pdList.Add(c)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "依頼区分："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .NoFrame = True
            .left = marginLeft2
            .top = YY + 70
            .height = 50
            .width = 320
        End With
        cBase = c
        ' CellCopy is given a source cell, pdList and a direction, and the cell it returns is the
        ' one restyled next; here c becomes the value cell to the right of the label.
        c = c.CellCopy(c, pdList, en.印刷セル_コピー方向.右, 1)

        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11


            If 種類17_依頼区分 = "新規" Then
                s = "●新規　○再レンタル　○追加　○変更　○解約"
            ElseIf 種類17_依頼区分 = "再レンタル" Then
                s = "○新規　●再レンタル　○追加　○変更　○解約"
            ElseIf 種類17_依頼区分 = "追加" Then
                s = "○新規　○再レンタル　●追加　○変更　○解約"
            ElseIf 種類17_依頼区分 = "変更" Then
                s = "○新規　○再レンタル　○追加　●変更　○解約"
            ElseIf 種類17_依頼区分 = "解約" Then
                s = "○新規　○再レンタル　○追加　○変更　●解約"
            Else
                s = "○新規　○再レンタル　○追加　○変更　○解約"
            End If
            .Text1 = s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 130

        End With

        ' Rule pattern repeated after every row: a down copy of the row anchor is shifted by its
        ' own height, then its height is set to 0. The cell therefore draws as a bold (FrameBold
        ' 4) horizontal line from its left edge to printWidth.
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' The wish-date row sets top explicitly to YY + 150 (1250), replacing whatever top the
        ' line-break copy gave it.
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望曜日："
            .top = YY + 150
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .height = 50

        End With

        ' cBase2 keeps the label, so the rule under this row is copied from the label column.
        ' cBase moves to the value cell and becomes the origin of the second-choice row.
        cBase = c

        cBase2 = c
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11


            s = ""
            If mAdo.isNullDate(種類17_希望納品日_第１希望日) = False Then
                s = FCLib.fc.d日付関係.和暦YMD(種類17_希望納品日_第１希望日, False) & " から"
            Else
                s = "      　　　　"
            End If
            ' The test is written the opposite way round from the date check above, but the effect
            ' is the same: unset prints spaces, set prints the formatted value.
            If mAdo.isNullDate(種類17_希望納品日_第１希望時間) = True Then
                s2 = "     "
            Else
                s2 = FCLib.fc.d日付関係.時間HM(種類17_希望納品日_第１希望時間, False) & " 頃"
            End If


            .Text1 = "第１希望：　" & s & "　" & s2

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .height = 50

        End With
        cBase = c
        ' The rule under the first choice comes from cBase2 (the label), while cBase stays on the
        ' value cell for the next row.
        c = c.CellCopy(cBase2, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        ' The second choice is copied from the first choice's value cell, not from the label, and
        ' then formatted the same way.
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11


            s = ""
            If mAdo.isNullDate(種類17_希望納品日_第２希望日) = False Then
                s = FCLib.fc.d日付関係.和暦YMD(種類17_希望納品日_第２希望日, False) & " から"
            Else
                s = "      　　　　"
            End If
            If mAdo.isNullDate(種類17_希望納品日_第２希望時間) = True Then
                s2 = "     "
            Else
                s2 = FCLib.fc.d日付関係.時間HM(種類17_希望納品日_第２希望時間, False) & " 頃"
            End If

            .Text1 = "第２希望：　" & s & "　" & s2


            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .height = 50

        End With

        cBase = c
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '希望商品1 
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)
        ' Each 希望商品 block repeats one structure: a label, a wide 種目 cell (1100), and the 月額 label
        ' and value chained to the right. 品名 goes on the next line, with a rule under each line.
        ' Adding 20 to top leaves a gap above the block.
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望商品１："
            .left = marginLeft2
            .top = .top + 20
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準

            .height = 50

        End With

        ' The label is the source, so 種目 sits to its right; cBase then moves to 種目, and both the
        ' following rule and the 品名 line are copied from it.
        c = c.CellCopy(c, pdList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "種目：" & 種類17_種目
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 1100
        End With

        cBase = c

        Dim c3 As New c印刷_Cell
        ' c3 carries the 月額 label and value chain so that c stays on 種目 for the copies that
        ' follow.
        c3 = c.CellCopy(c, pdList, en.印刷セル_コピー方向.右, 1)
        With c3
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "月額："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 130
            .height = 50
        End With

        ' The 月額 value is chained to the right of its own label.
        c3 = c3.CellCopy(c3, pdList, en.印刷セル_コピー方向.右, 1)
        With c3
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = 種類17_月額
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 130

        End With

        ' This rule is pinned to marginLeft2 and widened to printWidth − marginLeft2, so it
        ' underlines the whole row including the label. The other rules start at their source
        ' cell's left edge.
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)

        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - marginLeft2
            .top = .top + .height
            .left = marginLeft2
            .height = 0
        End With


        ' 品名 is a line-break copy of the 種目 cell (cBase), so it lines up under 種目.
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)

        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "品名：" & 種類17_品名
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 130
        End With


        ' cBase moves to 品名, so both the rule below and the next block's label are copied from
        ' this line.
        cBase = c
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With


        '希望商品２
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)
        ' Same layout as the first block, fed from the fields numbered 2, except that the label
        ' width is set explicitly to 320 here.
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望商品２："
            .left = marginLeft2
            .top = .top + 20
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準

            .height = 50
            .width = 320
        End With

        cBase = c
        c = c.CellCopy(c, pdList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "種目：" & 種類17_種目2
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 1100
        End With

        cBase = c

        c3 = c.CellCopy(c, pdList, en.印刷セル_コピー方向.右, 1)
        With c3
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "月額："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 130
            .height = 50
        End With


        c3 = c3.CellCopy(c3, pdList, en.印刷セル_コピー方向.右, 1)
        With c3
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = 種類17_月額2
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 130

        End With

        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)

        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - marginLeft2
            .top = .top + .height
            .left = marginLeft2
            .height = 0
        End With


        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)

        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "品名：" & 種類17_品名2

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準

            .width = 130
        End With

        cBase = c
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '希望商品3
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)
        ' Third block, fed from 種目3, 月額3 and 品名3.
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望商品３："
            .left = marginLeft2
            .top = .top + 20
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準

            .height = 50
            .width = 320
        End With

        cBase = c
        c = c.CellCopy(c, pdList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "種目：" & 種類17_種目3
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 1100

        End With

        cBase = c

        c3 = c.CellCopy(c, pdList, en.印刷セル_コピー方向.右, 1)
        With c3
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "月額："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 130
            .height = 50
        End With


        c3 = c3.CellCopy(c3, pdList, en.印刷セル_コピー方向.右, 1)
        With c3
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = 種類17_月額3
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 130

        End With

        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)

        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - marginLeft2
            .top = .top + .height
            .left = marginLeft2
            .height = 0
        End With


        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)

        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "品名：" & 種類17_品名3
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 130

        End With

        cBase = c
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '希望商品4
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)
        ' Fourth block, fed from 種目4, 月額4 and 品名4; its 品名 line is the anchor for the
        ' home-situation rows.
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望商品４："
            .left = marginLeft2
            .top = .top + 20
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準

            .height = 50
            .width = 320
        End With

        cBase = c
        c = c.CellCopy(c, pdList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "種目：" & 種類17_種目4
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 1100
        End With

        cBase = c

        c3 = c.CellCopy(c, pdList, en.印刷セル_コピー方向.右, 1)
        With c3
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "月額："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 130
            .height = 50
        End With


        c3 = c3.CellCopy(c3, pdList, en.印刷セル_コピー方向.右, 1)
        With c3
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = 種類17_月額4
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 130

        End With

        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)

        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - marginLeft2
            .top = .top + .height
            .left = marginLeft2
            .height = 0
        End With


        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)

        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "品名：" & 種類17_品名4
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 130

        End With

        cBase = c
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '自宅の状況
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)

        ' The home-situation label restarts at marginLeft2 with the same 20 gap used by the
        ' product blocks.
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "自宅周辺の状況："
            .left = marginLeft2
            .top = .top + 20
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準

            .height = 50
            .width = 320
        End With

        c = c.CellCopy(c, pdList, en.印刷セル_コピー方向.右, 1)

        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11

            If 種類17_自宅の状況 = "戸建て" Then
                s = "●戸建て　"
            Else
                s = "○戸建て　"

            End If
            If 種類17_自宅の状況 = "高層住宅" Then
                s &= "●高層住宅　"
            Else
                s &= "○高層住宅　"
            End If

            If 種類17_自宅の状況 = "アパート" Then
                s &= "●アパート　"
            Else
                s &= "○アパート　"

            End If

            .Text1 = "自宅：　" & s & "　　" & 種類17_自宅の状況_テキスト
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 350
        End With

        ' cBase2 keeps the 自宅 cell, so the step-and-elevator row is placed by a line-break copy
        ' from it.
        cBase = c
        cBase2 = c
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - marginLeft2
            .top = .top + .height
            .left = marginLeft2
            .height = 0
        End With

        c = c.CellCopy(cBase2, pdList, en.印刷セル_コピー方向.改行, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11

            If 種類17_玄関までの段差_有無 = "有り" Then
                s = "○無し　●有り　"
            ElseIf 種類17_玄関までの段差_有無 = "無し" Then
                s = "●無し　○有り　"
            Else
                s = "○無し　○有り　"
            End If

            If 種類17_エレベーター_有無 = "有り" Then
                s2 = "○無し　●有り　"
            ElseIf 種類17_エレベーター_有無 = "無し" Then
                s2 = "●無し　○有り　"
            Else
                s2 = "○無し　○有り　"
            End If

            .Text1 = "玄関までの段差： 　　" & s & "　エレベーター： " & s2
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 350
        End With

        cBase = c
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11

            ' The narrow-road field follows the same three-way rule and is printed alone on its
            ' row.
            If 種類17_周辺に狭い路地_有無 = "有り" Then
                s = "○無し　●有り　"
            ElseIf 種類17_周辺に狭い路地_有無 = "無し" Then
                s = "●無し　○有り　"
            Else
                s = "○無し　○有り　"
            End If

            .Text1 = "自宅周辺に狭い路地： " & s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .width = 350
        End With

        cBase = c
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' The remarks label drops an extra 50 below the previous rule and is shorter (40) and
        ' narrower (200) than the other labels.
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "備考："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
            .left = marginLeft2
            .height = 40
            .width = 200
            .top = .top + 50

        End With
        ' MakeSentence is called with 34, vbCrLf and False, and its array replaces OrgString.
        ' ReDim Preserve then fixes the upper bound at 4: a shorter result is padded with Nothing
        ' entries, and a longer one is cut after element 4. Indexing 1 to 4 below therefore cannot
        ' go out of range. Element 0 is never printed.
        OrgString = m印刷処理.MakeSentence(備考, 34, vbCrLf, False)
        ReDim Preserve OrgString(4)

        ' The first remark line sits to the right of the label in size 10. The other three are
        ' line-break copies down from it, each followed by its own rule.
        c = c.CellCopy(c, pdList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = OrgString(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
        End With
        cBase = c
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = OrgString(2)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準

        End With
        cBase = c
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With


        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = OrgString(3)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
        End With
        cBase = c
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.改行, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = OrgString(4)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上基準
        End With
        cBase = c
        ' The rule under the fourth remark line is the last cell added to the section.
        c = c.CellCopy(cBase, pdList, en.印刷セル_コピー方向.下, 1)
        With c
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
    End Sub
End Class
