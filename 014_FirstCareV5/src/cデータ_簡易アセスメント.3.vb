' Holds the insured person's care-insurance, medical-insurance, public-expense, disability and
' welfare fields of the 簡易アセスメント record and turns them into positioned print cells for the second
' face sheet. print簡易アセスメント_フェースシート2 appends to pdList, section by section, a grey header band, a
' title cell and label/value text rows, with rows separated by zero-height AttrLine rule cells.
' Each new row is derived from an earlier cell through CellCopy, so whichever cell wkC1, wkC2 or
' Cell1 holds at that moment decides where the next row is anchored. print簡易アセスメント_フェースシート2_複数行入力
' lays out pre-split text lines from a c複数行 entry and hands back through RefTop the vertical
' position it reached.
Partial Public Class cデータ_簡易アセスメント
    Inherits cデータ_基本

    Public 被保険者番号 As String

    Public 要介護度1 As String
    Public 要介護度2 As String
    Public 支給限度額 As String

    Public 要介護認定期間1_から As DateTime
    Public 要介護認定期間1_まで As DateTime

    Public 要介護認定期間2_から As DateTime
    Public 要介護認定期間2_まで As DateTime

    Public 審査会の意見 As String

    Public 医療保険 As String
    Public 被保険者名 As String

    Public 保険者名 As String

    ''' <summary>
    ''' Printed in the 被保険者情報② section under the label "被保険者番号：", whereas 被保険者番号 is the value shown
    ''' in section ①.
    ''' </summary>
    Public 保険証番号 As String
    Public 医療保険_有効期限 As DateTime
    Public 老人保険番号 As String
    Public 保険者番号 As String
    Public 負担割合 As String

    Public 公費負担_適用開始 As DateTime
    Public 公費負担_有効期限から As DateTime
    Public 公費負担_有効期限まで As DateTime
    Public 公費負担者番号 As String
    Public 公費受給者番号 As String

    Public 身体障害者手帳_種 As String
    Public 身体障害者手帳_級 As String

    Public 生活保護 As String

    Public サービスの種類 As String

    Public 寝たきり度 As String
    ''' <summary>
    ''' Printed under the label "認知症度：" in the 日常生活自立度判定基準 section.
    ''' </summary>
    Public 痴呆度 As String
    Public 主訴 As String

    ''' <summary>
    ''' Builds every cell for the first four sections and appends them to pdList in drawing order. A
    ''' section's top is 50 units below the previous section's closing rule, so the page grows
    ''' downward from CellTop 200. The 主訴・要望 section ends with only its band and title, and its text
    ''' lines are laid out by the next method. pdList is passed ByRef but is only appended to.
    ''' </summary>
    Private Sub print簡易アセスメント_フェースシート2(ByRef pdList As List(Of c印刷_Cell), printWidth As Integer)
        Dim 背景色 As Color = Color.FromArgb(&HD4, &HD4, &HD4) '淡いグレーの背景色
        Dim Cell1, wkC1, wkC2 As c印刷_Cell
        Dim Str(0) As String
        Dim wkStr As String
        ' CellY1 is used both as a row height and as the gap between a section's title band and
        ' its first text row.
        Dim CellY1 As Integer = 50
        Dim CellX1 As Integer = 30 '項目名１行目
        Dim CellX1_2 As Integer = 90 '詳細１行目
        Dim CellX2 As Integer = 400 '項目名２行目
        Dim CellX3 As Integer = 900 '項目名3行目
        Dim CellX4 As Integer = 1400 '詳細4行目左
        Dim CellTop As Integer = 200 '表の上

        ' The grey band runs from x = 30 to the right edge; for example, printWidth 2000 gives a
        ' band 1970 wide.
        Dim widCnt As Integer = printWidth - CellX1

        '****************************************
        '被保険者情報①
        '****************************************
        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .NoFrame = True
            .BackColor = 背景色
            .left = CellX1
            .top = CellTop
            .height = 30
            .width = widCnt
        End With

        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            ' The title cell's near-white fill sits on the grey band, so the title reads as a
            ' light label inside the bar.
            .BackColor = Color.FromArgb(&HFE, &HFE, &HFE)
            .Text1 = "【被保険者情報①】"
            .left = 90
            .top = CellTop
            .height = 30
            .width = 300
        End With

        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "介護保険：　　被保険者番号：　" & Me.被保険者番号
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = CellX1_2
            .top = CellTop + CellY1
            .height = CellY1
            .width = 0
        End With
        wkC1 = Cell1
        wkC2 = Cell1

        ' This copy becomes a horizontal rule: AttrLine with height 0 and a top moved to the
        ' bottom of the source cell. With printWidth 2000 and left 90, it is 1910 wide.
        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        With Cell1
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With


        ' The next row is copied from wkC2, the label cell, rather than from the rule just made,
        ' so the row spacing follows the text cells.
        Cell1 = Cell1.CellCopy(wkC2, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '0
        pdList.Add(Cell1)
        With Cell1
            .Text1 = "　　　　　　　要介護度：　　　" & Me.要介護度1
        End With


        wkC1 = Cell1
        wkC2 = Cell1
        Cell1 = Cell1.CellCopy(wkC2, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '1
        pdList.Add(Cell1)
        With Cell1
            ' Continuation rows are pulled up 10 units so they sit close to the line above as one
            ' wrapped entry.
            .top = Cell1.top - 10
            .width = 0
            .Text1 = "　　　　　　　　　　　　　　　" & Me.要介護度2
        End With

        wkC1 = Cell1
        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.下, 1) '2
        With Cell1
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '3
        pdList.Add(Cell1)

        With Cell1
            .Text1 = "　　　　　　　支給限度額：　　" & Me.支給限度額
        End With


        wkC1 = Cell1
        wkC2 = Cell1
        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.下, 1) '4
        With Cell1
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '5
        pdList.Add(Cell1)

        Dim wkS As String
        With Cell1
            ' An unset date is replaced by a run of spaces, so the "～" separator and the label
            ' stay in the same place whether or not a period is recorded.
            If FCLib.mAdo.isNullDate(Me.要介護認定期間1_から) Then
                wkS = "      　　　　　"
            Else
                wkS = FCLib.fc.d日付関係.和暦YMD(Me.要介護認定期間1_から, False)
            End If
            .Text1 = "　　　　　　　要介護認定期間：" & wkS

            If FCLib.mAdo.isNullDate(Me.要介護認定期間1_まで) Then
                wkS = "      　　　　　"
            Else
                wkS = FCLib.fc.d日付関係.和暦YMD(Me.要介護認定期間1_まで, False)
            End If
            .Text1 = .Text1 & "　～　" & wkS

        End With


        wkC1 = Cell1
        wkC2 = Cell1
        Cell1 = Cell1.CellCopy(wkC2, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '6
        pdList.Add(Cell1)

        With Cell1
            .top = Cell1.top - 10
            .width = 0
            If FCLib.mAdo.isNullDate(Me.要介護認定期間2_から) Then
                wkS = "      　　　　　"
            Else
                wkS = FCLib.fc.d日付関係.和暦YMD(Me.要介護認定期間2_から, False)
            End If
            .Text1 = "　　　　　　　要介護認定期間：" & wkS

            If FCLib.mAdo.isNullDate(Me.要介護認定期間2_まで) Then
                wkS = "      　　　　　"
            Else
                wkS = FCLib.fc.d日付関係.和暦YMD(Me.要介護認定期間2_まで, False)
            End If
            .Text1 = .Text1 & "　～　" & wkS
        End With

        wkC1 = Cell1
        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        With Cell1
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' MakeSentence receives the opinion text, 30 and vbCrLf. Only elements 1 and 2 of its
        ' result are printed. ReDim Preserve to 2 ensures both indices exist: a shorter result is
        ' padded with Nothing, which prints as empty after &, and a longer one loses elements 3
        ' and up.
        Str = m印刷処理.MakeSentence(Me.審査会の意見, 30, vbCrLf, False)
        ReDim Preserve Str(2)

        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '7
        pdList.Add(Cell1)

        With Cell1
            .Text1 = "　　　　　　　審査会の意見：　" & Str(1)
        End With

        wkC1 = Cell1
        wkC2 = Cell1
        Cell1 = Cell1.CellCopy(wkC2, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '8
        pdList.Add(Cell1)


        With Cell1
            .top = Cell1.top - 10
            .width = 0
            .Text1 = "　　　　　　　　　　　　　　　" & Str(2)
        End With


        wkC1 = Cell1
        ' The rule under the second opinion line is forced back to CellX1_2, so it starts at the
        ' same x as the other rules.
        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下, 1) '9

        With Cell1
            .AttrLine = True
            .FrameBold = 4
            .left = CellX1_2
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '****************************************
        '被保険者情報②
        '****************************************

        CellTop = Cell1.top + 50
        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .NoFrame = True
            .BackColor = 背景色
            .left = CellX1
            .top = CellTop
            .height = 30
            .width = widCnt
        End With


        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(&HFE, &HFE, &HFE)
            .Text1 = "【被保険者情報②】"
            .left = 90
            .top = CellTop
            .height = 30
            .width = 300
        End With

        Cell1 = New c印刷_Cell '10
        pdList.Add(Cell1)
        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "種別：" & Me.医療保険
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = CellX1_2
            .top = CellTop + CellY1
            .height = CellY1
            .width = 0
        End With
        wkC1 = Cell1
        wkC2 = Cell1

        ' This is the offset of the second column in section ②. Values land at x = 90, 790 and
        ' 1490, and 老人保険番号 lands at 90 + 1280 = 1370.
        Dim CellXw1 = 700

        ' Right-hand cells in a row are copied from the cell to their left and then given an
        ' absolute left, so their x does not depend on the copy offset.
        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右, 1) '11
        pdList.Add(Cell1)
        With Cell1
            .left = CellX1_2 + CellXw1
            If FCLib.mAdo.isNullDate(Me.医療保険_有効期限) Then
                .Text1 = "有効期限："
            Else
                .Text1 = "有効期限：" & FCLib.fc.d日付関係.和暦YMD(Me.医療保険_有効期限, False)
            End If

        End With

        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右, 1) '12
        pdList.Add(Cell1)
        With Cell1
            .left = CellX1_2 + 1400
            .Text1 = "負担割合：" & Me.負担割合
        End With


        ' Each new row of section ② starts from wkC1, the first cell of the previous row, so it
        ' returns to the left column after the right-hand cells.
        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '13
        pdList.Add(Cell1)
        With Cell1
            .top = .top - 10
            .left = CellX1_2
            .Text1 = "保険者番号：　" & Me.保険者番号
        End With

        wkC1 = Cell1
        wkC2 = Cell1

        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右, 1) '14
        pdList.Add(Cell1)
        With Cell1
            .left = CellX1_2 + CellXw1
            .Text1 = "保険者名：" & Me.保険者名
        End With

        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1)
        pdList.Add(Cell1)
        With Cell1
            .top = .top - 10
            .left = CellX1_2
            .Text1 = "被保険者番号：" & Me.保険証番号

        End With

        wkC1 = Cell1
        wkC2 = Cell1
        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        pdList.Add(Cell1)
        With Cell1
            .left = CellX1_2 + CellXw1
            .Text1 = "被保険者名：" & Me.被保険者名
        End With

        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        pdList.Add(Cell1)
        With Cell1
            .left = CellX1_2 + 1280
            .Text1 = "老人保険番号：" & Me.老人保険番号
        End With

        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        With Cell1
            .AttrLine = True
            .FrameBold = 4
            .left = CellX1_2
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With


        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '左
        pdList.Add(Cell1)
        With Cell1

            .left = CellX1_2
            If FCLib.mAdo.isNullDate(Me.公費負担_適用開始) Then
                wkS = "      　　　　　"
            Else
                wkS = FCLib.fc.d日付関係.和暦YMD(Me.公費負担_適用開始, False)
            End If

            ' The start date is followed by a trailing "～" with no end date on this row; the
            ' validity period on the next row has both ends.
            .Text1 = "公費負担医療：　適用開始：　　　　" & wkS & "　～　"

        End With

        wkC1 = Cell1
        wkC2 = Cell1
        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '上
        pdList.Add(Cell1)
        With Cell1
            .top = .top - 10
            .left = CellX1_2
            If FCLib.mAdo.isNullDate(Me.公費負担_有効期限から) Then
                wkS = "      　　　　　"
            Else
                wkS = FCLib.fc.d日付関係.和暦YMD(Me.公費負担_有効期限から, False)
            End If

            .Text1 = "　　　　　　　　有効期限：　　　　" & wkS

            If FCLib.mAdo.isNullDate(Me.公費負担_有効期限まで) Then
                wkS = "      　　　　　"
            Else
                wkS = FCLib.fc.d日付関係.和暦YMD(Me.公費負担_有効期限まで, False)
            End If

            .Text1 = .Text1 & "　～　" & wkS
        End With

        wkC1 = Cell1
        wkC2 = Cell1
        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '下
        pdList.Add(Cell1)
        With Cell1
            .top = .top - 10
            .left = CellX1_2
            .Text1 = "　　　　　　　　公費負担者番号：　" & Me.公費負担者番号
        End With

        wkC1 = Cell1
        wkC2 = Cell1
        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '下
        pdList.Add(Cell1)
        With Cell1
            .top = .top - 10
            .left = CellX1_2
            .Text1 = "　　　　　　　　公費受給者番号：　" & Me.公費受給者番号
        End With

        wkC1 = Cell1
        wkC2 = Cell1
        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.下, 1) '下

        With Cell1
            .AttrLine = True
            .FrameBold = 4
            .left = CellX1_2
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With


        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1) '下左
        pdList.Add(Cell1)
        With Cell1

            .left = CellX1_2
            ' If 種 is blank after Trim, its slot is left as spaces and 級 is still printed when
            ' present. If 種 is non-blank, both values are printed as they are, even if 級 is empty.
            If Trim(Me.身体障害者手帳_種) = "" Then
                If Trim(Me.身体障害者手帳_級) = "" Then
                    .Text1 = "身体障害者手帳：　　　種　　　級"
                Else
                    .Text1 = "身体障害者手帳：　　　種　" & (Me.身体障害者手帳_級) & "　級"
                End If
            Else
                .Text1 = "身体障害者手帳：　" & Me.身体障害者手帳_種 & "　種　" & Me.身体障害者手帳_級 & "　級"
            End If

        End With

        wkC1 = Cell1
        wkC2 = Cell1
        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右, 1) '下右
        pdList.Add(Cell1)
        With Cell1

            .left = 900
            .Text1 = "生活保護："
            ' Only the exact strings "有" and "無" fill a circle; any other value, including empty
            ' or padded text, prints both options unfilled.
            If Me.生活保護 = "有" Then
                .Text1 = .Text1 & "●有　　○無"
            ElseIf Me.生活保護 = "無" Then
                .Text1 = .Text1 & "○有　　●無"
            Else
                .Text1 = .Text1 & "○有　　○無"

            End If

        End With

        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With Cell1
            .AttrLine = True
            .FrameBold = 4
            .left = CellX1_2
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' The next section begins 50 units below the last rule line.
        CellTop = Cell1.top + 50

        '****************************************
        '現在利用しているサービス
        '****************************************

        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .NoFrame = True
            .BackColor = 背景色
            .left = CellX1
            .top = CellTop
            .height = 30
            .width = widCnt
        End With

        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(&HFE, &HFE, &HFE)
            .Text1 = "【現在利用しているサービスの状況】"
            .left = 90
            .top = CellTop
            .height = 30
            .width = 570
        End With

        ' The service text is passed with 40 and vbCrLf. After ReDim Preserve to 4, only elements
        ' 1 to 3 are printed below, so any text in element 4 or later does not appear.
        Str = m印刷処理.MakeSentence(Me.サービスの種類, 40, vbCrLf, False)
        ReDim Preserve Str(4)

        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "サービスの種類・頻度："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = CellX1_2
            .top = CellTop + CellY1
            .height = CellY1
            .width = 0
        End With
        wkC1 = Cell1
        wkC2 = Cell1

        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1)
        pdList.Add(Cell1)
        With Cell1
            .top = .top - 10
            .width = 0
            ' The service lines are indented 100 units beyond the label column. Later lines copy
            ' this cell and inherit that left.
            .left = CellX1_2 + 100

            .Text1 = Str(1)
        End With

        wkC1 = Cell1
        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1)
        pdList.Add(Cell1)
        With Cell1
            .top = .top - 10
            .width = 0
            .Text1 = Str(2)
        End With

        wkC1 = Cell1
        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1)
        pdList.Add(Cell1)
        With Cell1
            .top = .top - 10
            .width = 0
            .Text1 = Str(3)
        End With

        wkC1 = Cell1
        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.下, 1) '下

        With Cell1
            .AttrLine = True
            .FrameBold = 4
            .left = CellX1_2
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '****************************************
        '日常生活自立度判定基準
        '****************************************
        CellTop = Cell1.top + 50
        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .NoFrame = True
            .BackColor = 背景色
            .left = CellX1
            .top = CellTop
            .height = 30
            .width = widCnt
        End With

        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(&HFE, &HFE, &HFE)
            .Text1 = "【日常生活自立度判定基準】"
            .left = 90
            .top = CellTop
            .height = 30
            .width = 440
        End With

        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "寝たきり度：" & Me.寝たきり度
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = CellX1_2
            .top = CellTop + CellY1
            .height = CellY1
            .width = 0
        End With

        wkC1 = Cell1
        wkC2 = Cell1
        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With Cell1
            .AttrLine = True
            .FrameBold = 4
            .left = CellX1_2
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' 認知症度 is copied rightward from the 寝たきり度 cell, and its absolute left of 900 places it in
        ' the same row.
        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.右, 1) '右
        pdList.Add(Cell1)
        With Cell1
            .left = 900
            .Text1 = "認知症度：" & Me.痴呆度
        End With

        wkC1 = Cell1
        wkC2 = Cell1

        Cell1 = Cell1.CellCopy(wkC1, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With Cell1
            .AttrLine = True
            .FrameBold = 4
            .left = CellX1_2
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With


        '****************************************
        '主訴・要望
        '****************************************
        CellTop = Cell1.top + 50
        ' Only the header band and title of 主訴・要望 are placed here. Its body lines are laid out by
        ' print簡易アセスメント_フェースシート2_複数行入力 from RefTop.
        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .NoFrame = True
            .BackColor = 背景色
            .left = CellX1
            .top = CellTop
            .height = 30
            .width = widCnt
        End With

        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(&HFE, &HFE, &HFE)
            .Text1 = "【主訴・要望】"
            .left = 90
            .top = CellTop
            .height = 30
            .width = 240
        End With

    End Sub

    ''' <summary>
    ''' Prints the pre-split lines of StrList(0) one per row, starting 50 units below RefTop, and
    ''' writes the bottom of the last text cell back into RefTop for whatever is placed next. Only
    ''' the first element of StrList is read. A line containing vbCr starts at x = 90 and other
    ''' lines are indented to 190. A line containing two consecutive vbCr also gets a full-width
    ''' rule beneath it.
    ''' </summary>
    Private Sub print簡易アセスメント_フェースシート2_複数行入力(ByRef pdList As List(Of c印刷_Cell), printWidth As Integer, ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行))
        Dim 背景色 As Color = Color.FromArgb(&HD4, &HD4, &HD4) '淡いグレーの背景色
        Dim Cell1, Cell2 As c印刷_Cell
        Dim Str(0) As String
        ' ReDim Preserve allocates a new array of 行数 + 1 elements, so indices 1 to 行数 are the
        ' printed lines and index 0 is not printed. Because Str(1) is read unconditionally, 行数
        ' must be at least 1.
        Str = StrList(0).本文
        ReDim Preserve Str(StrList(0).行数)

        Dim cnt As Integer
        '****************************************
        '主訴・要望
        '****************************************
        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = Str(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            If InStr(Str(1), vbCr, vbBinaryCompare) > 0 Then
                .left = 90
            Else
                .left = 190
            End If

            .top = RefTop + 50
            .height = 50
            .width = 0
        End With

        ' A doubled carriage return is the signal for a separator. For example, a line ending in
        ' vbCr & vbCr gets a rule from x = 90 to printWidth at the bottom of its cell.
        If InStr(Str(1), vbCr & vbCr, vbBinaryCompare) > 0 Then
            Cell2 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pdList.Add(Cell2)
            With Cell2
                .AttrLine = True
                .FrameBold = 4
                .left = 90
                .width = printWidth - .left
                .top = .top + .height
                .height = 0
            End With
        End If

        For cnt = 2 To Str.Length - 1
            ' Each row is copied from the previous text cell, never from a rule cell, so the
            ' 10-unit pull-up accumulates evenly down the list.
            Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.次行, 1)
            pdList.Add(Cell1)
            With Cell1
                .top = .top - 10
                .width = 0
                If InStr(Str(cnt), vbCr, vbBinaryCompare) > 0 Then
                    .left = 90
                Else
                    .left = 190
                End If
                .Text1 = Str(cnt)

            End With

            If InStr(Str(cnt), vbCr & vbCr, vbBinaryCompare) > 0 Then
                Cell2 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                pdList.Add(Cell2)
                With Cell2
                    .AttrLine = True
                    .FrameBold = 4
                    .left = 90
                    .width = printWidth - .left
                    .top = .top + .height
                    .height = 0
                End With
            End If
        Next

        ' RefTop is taken from the last text cell, not from any rule cell added after it.
        RefTop = Cell1.top + Cell1.height


    End Sub


End Class
