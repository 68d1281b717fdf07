' Builds the cell layout for the first page of a preventive care support plan (介護予防サービス・支援計画書) by
' appending positioned c印刷_Cell objects to a shared pdList. The header routine draws the optional
' A3 title, the user and plan details block and the five-column heading row. It hands back RefTop
' and FooterTop by reference. The body routine starts at the RefTop it is given and fills one row
' from five text blocks in StrList. The footer routine works at fixed coordinates from 2090 down.
' It draws the health notes, the basic checklist grid with counts and circles, and, outside A3
' mode, a right-aligned page label.
Imports FirstCareV5
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports FCLib.gグラフィック関係_Data
Imports FCLib.gグラフィック関係_func
Imports FCLib.gフォント関係
Imports FCLib.mAdo

Partial Public Class cデータ_予防計画書_支援計画表
    Inherits cデータ_基本

    ''' <summary>
    ''' Fills pdList with the header cells. On return, RefTop is the bottom of the column heading
    ''' row, FooterTop is that value plus 1400, and RefWid is the right edge of the last heading
    ''' cell.
    ''' </summary>
    Private Sub PrintA4Doulbe_First_Header(ByVal printType As Integer, ByVal PageNo As Integer, ByVal kd1 As cデータ_予防計画書_基本情報1, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer,
                                      ByRef FooterTop As Integer, ByVal printWidth As Integer, Optional ByRef RefWid As Integer = 0)

        Dim tmpLeft As Integer = 0

        Dim mpt As c印刷_Cell
        Dim pt1 As c印刷_Cell
        Dim pt2 As c印刷_Cell
        Dim pt3 As c印刷_Cell
        ' Shifts every row of the user details block 100 units down, leaving room for the A3 title
        ' drawn at top 50.
        Dim AddTop As Integer = 100
        Dim ninnsyoubi As String
        Dim keikakusakuseibi As String
        Dim hatsukaikeikakusakuseibi As String

        ' The title is drawn only on A3; on other paper the footer prints a page label instead.
        If m印刷処理.IsA3 Then
            mpt = New c印刷_Cell
            pdList.Add(mpt)
            With mpt
                .top = 50
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 12
                .NoFrame = True
                .Text1 = "介護予防サービス・支援計画書（ケアマネジメント結果等記録表）"
                ' When draft printing is configured, the title gets the "（原案）" suffix.
                If PropIni_.Is予防サービス計画印刷_原案印刷 Then
                    .Text1 += "（原案）"
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.ALL_Center
                .TextAlignV = en.印刷セル_テキスト印刷位置.ALL_Center
                .Width = printWidth
            End With
        End If
        ' The user details block is drawn only when PageNo is 1 or more; otherwise the heading row
        ' starts near the top of the page (RefTop 50).
        If PageNo >= 1 Then

            pt1 = New c印刷_Cell
            pdList.Add(pt1)
            With pt1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = True
                .WithUnderLine = 1
                .NoFrame = True
                ' The trailing spaces widen the underlined label; the name itself goes in a
                ' separate unframed cell 150 units further right.
                .Text1 = "利用者名" & Space(20) & "様" & Space(3)

                .TextAlignH = en.印刷セル_テキスト印刷位置.TopLeft
                .Left = tmpLeft
                .top = 80 + AddTop
                .height = 80
                .width = 800
            End With

            ' Value cells are derived from their label cell and then switched to a 9pt, non-bold,
            ' non-underlined font, so only the label text is bold.
            pt2 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.右, 1)
            With pt2
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .WithUnderLine = 0
                .Left += 150
                .Text1 = サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(kd1.FK_利用者)
            End With
            pt2 = Nothing

            ' An empty date prints as a blank era-date template so the field can be filled by
            ' hand; otherwise 和暦YMD formats it.
            If isNullDate(kd1.認定日) Then
                ninnsyoubi = "　　　年　月　日"
            Else
                ninnsyoubi = 和暦YMD(kd1.認定日, False)
            End If

            ' The certification date label sits on the same line as the user name, starting 1270
            ' units from the left.
            pt3 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
            With pt3
                .WithUnderLine = 1
                .Text1 = "認定年月日" & Space(26)
                .Left = tmpLeft + 1270
                .width = 780
            End With


            pt2 = pt3.CellCopy(pt3, pdList, en.印刷セル_コピー方向.右, 1)
            With pt2
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .Text1 = ninnsyoubi
                .Left += 200
            End With
            pt2 = Nothing


            pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
            With pt1
                .WithUnderLine = 1
                .Text1 = "計画作成者氏名" & Space(30)
                .Left = tmpLeft
                .top = 160 + AddTop
                .height = 100
                .width = 1580

            End With
            pt2 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.右, 1)
            With pt2
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                ' The planner name is the staff record's Sei and Mei joined by one space, looked
                ' up by 計画作成者コード.
                .Text1 = mCashManager.Get職員情報(kd1.計画作成者コード).Sei + " " + mCashManager.Get職員情報(kd1.計画作成者コード).Mei
                .Left += 350
            End With
            pt2 = Nothing

            If isNullDate(kd1.計画基準日) Then
                keikakusakuseibi = "　　　年　月　日"
            Else
                keikakusakuseibi = 和暦YMD(kd1.計画基準日, False)
            End If

            ' The first-creation date uses the same blank template when empty and is printed in
            ' parentheses after the plan date.
            If isNullDate(kd1.初回作成日) Then
                hatsukaikeikakusakuseibi = "　　　年　月　日"
            Else
                hatsukaikeikakusakuseibi = 和暦YMD(kd1.初回作成日, False)
            End If


            pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
            With pt1
                .WithUnderLine = 1
                .Text1 = "計画作成（変更日）" & Space(60)
                .Left = tmpLeft
                .top = 260 + AddTop
                .height = 100
                .width = 1580
            End With
            pt2 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.右, 1)
            With pt2
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .Text1 = keikakusakuseibi & "　（初回作成日" & hatsukaikeikakusakuseibi & "）"
                .Left += 330
            End With
            pt2 = Nothing

            ' The "目標とする生活" caption is unframed; the framed "１日" box and its 1480-wide empty
            ' neighbour below it form the goal area.
            pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
            With pt1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .Text1 = "目標とする生活"
                .Left = tmpLeft
                .top = 340 + AddTop
                .height = 80
                .width = 300
            End With

            pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
            With pt1
                .NoFrame = False
                .Text1 = "１日"
                .TextAlignH = en.印刷セル_テキスト印刷位置.ALL_Center
                .Left = tmpLeft
                .top = 400 + AddTop
                .height = 100
                .width = 300
            End With


            pt2 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
            With pt2
                .Text1 = ""
                .width = 1480
            End With
            pt2 = Nothing


            Dim MadoriVer As String()

            MadoriVer = MakeSentence(目標生活_1日, 50, vbNewLine, False)
            ReDim Preserve MadoriVer(2)

            pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.右, 1)
            With pt1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.TopLeft
                .FontBold = False
                .NoFrame = True
                .Text1 = MadoriVer(1)
                .top = 420 + AddTop
                .Left = tmpLeft + 300
                .height = 30
            End With
            pt2 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
            pt2.Text1 = MadoriVer(2)
            pt2 = Nothing


            ' Body start position: 570 below the details block, or 50 when the block is skipped.
            RefTop = 570
        Else
            RefTop = 50

        End If


        ' Column heading row at RefTop + 50. The five widths here (AsesuWidthDbl …
        ' MokuhyoWidthDbl) are reused by the body so its frames line up under the headings.
        mpt = New c印刷_Cell
        pdList.Add(mpt)
        With mpt
            .Fontsize = 8
            .NoFrame = False
            .Text1 = "アセスメント領域と"
            .Text2 = "現在の状況"
            .TextAlignH = en.印刷セル_テキスト印刷位置.ALL_Center
            .height = 100
            .width = AsesuWidthDbl

            .Left = tmpLeft
            .top = RefTop + 50
        End With

        mpt = mpt.CellCopy(mpt, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
        With mpt
            .Text1 = "本人・家族の"
            .Text2 = "意欲・意向"
            .width = IyokuWidthDbl
        End With

        mpt = mpt.CellCopy(mpt, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
        With mpt
            .Text1 = "領域における課題"
            .Text2 = "（背景・原因）"
            .width = RyouikiWidthDbl
        End With

        mpt = mpt.CellCopy(mpt, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
        With mpt
            .Text1 = "総合的課題"
            .width = kadaiWidthDbl
        End With

        mpt = mpt.CellCopy(mpt, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
        With mpt
            .Text1 = "　課題に対する目標と"
            .Text2 = "　　具体策の提案"
            .width = MokuhyoWidthDbl
            ' RefWid is the right edge of the last heading cell, i.e. the total table width.
            RefWid = .Left + .width
        End With

        ' Example: with PageNo 1, the headings sit at top 620 with height 100, so RefTop becomes
        ' 720 and FooterTop 2120. With PageNo 0, they are 200 and 1600.
        RefTop = mpt.top + mpt.height
        FooterTop = mpt.top + mpt.height + 1400
    End Sub


    ''' <summary>
    ''' Draws one table row of five framed columns starting at RefTop. StrList(0) to StrList(4)
    ''' supply each column's lines, and element 0 of each 本文 array is never printed.
    ''' </summary>
    Private Sub PrintA4Doulbe_First_Body(ByVal printType As Integer, ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell),
                                          ByRef RefTop As Integer, ByVal StrList As List(Of c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer)

        Dim tmpLeft As Integer = 0
        Dim addspace As Integer
        Dim str As String()

        Dim tmpTop As Integer = RefTop

        ' The line pitch and font size both follow the large-font option: 35 with 9pt, or 25 with
        ' 6pt.
        If PropIni.計画書_予防_支援計画フォント大 Then addspace = 35 Else addspace = 25


        str = StrList(0).本文
        ' An empty or single-element array is widened to two elements, so str(1) can be read
        ' without an index error.
        If str.Length <= 1 Then
            ReDim Preserve str(1)
        End If
        Dim pt As c印刷_Cell
        pt = New c印刷_Cell
        pdList.Add(pt)
        With pt
            .FontName = "ＭＳ ゴシック"
            If PropIni.計画書_予防_支援計画フォント大 Then .Fontsize = 9 Else .Fontsize = 6
            .FontBold = False
            .Text1 = ""
            .NoFrame = False

            .TextAlignH = en.印刷セル_テキスト印刷位置.TopLeft
            .top = RefTop
            .Left = 0
            ' The frame height is sized from the first column's line count. Example: five elements
            ' at pitch 25 give 4 × 25 + 10 = 110.
            .height = (str.Length - 1) * addspace + 10

            .width = AsesuWidthDbl

        End With

        ' Later frames are copies with only the width reset, so the whole row keeps this
        ' first-column height.
        RefTop = pt.top + pt.height

        Dim pt2 As c印刷_Cell
        ' When the first line starts with a carriage return, a grey cell two lines tall (2 × pitch
        ' + 5) shades the top of the column.
        If Left(str(1), 1) = vbCr Then
            pt2 = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右, 1)
            With pt2
                .height = addspace * 2 + 5
                .BackColor = 印刷グレー
            End With
            pt2 = Nothing
        End If


        Dim pt1 As c印刷_Cell

        ' Text lines are unframed cells inset 10 from the frame top, each one pitch high, stacked
        ' downward one per array element from index 1.
        pt1 = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右, 1)
        With pt1
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.TopLeft
            .top += 10
            .Left += 0
            .height = addspace
        End With
        For i As Integer = 2 To str.Length - 1
            pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
            pt1.Text1 = str(i)
        Next


        RefTop = pt.top + pt.height


        ' For the second to fourth columns, an empty array is widened to bound 4, giving four
        ' blank printed lines instead of one.
        str = StrList(1).本文
        If str.Length <= 1 Then
            ReDim Preserve str(4)
        End If

        ' Each next column is copied beside the previous frame and only its width changes.
        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
        With pt
            .width = IyokuWidthDbl
        End With

        pt1 = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右, 1)
        With pt1
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.TopLeft
            .top += 10
            .Left += 1
            .height = addspace
        End With
        For i As Integer = 2 To str.Length - 1
            pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
            pt1.Text1 = str(i)
        Next

        str = StrList(2).本文
        If str.Length <= 1 Then
            ReDim Preserve str(4)
        End If

        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
        With pt
            .width = RyouikiWidthDbl
        End With

        pt1 = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右, 1)
        With pt1
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.TopLeft
            .top += 10
            .Left += -5
            .height = addspace
        End With
        For i As Integer = 2 To str.Length - 1
            pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
            pt1.Text1 = str(i)
        Next

        str = StrList(3).本文
        If str.Length <= 1 Then
            ReDim Preserve str(4)
        End If

        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
        With pt
            .width = kadaiWidthDbl
        End With

        pt1 = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右, 1)
        With pt1
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.TopLeft
            .top += 10
            .Left += 1
            .height = addspace
        End With
        For i As Integer = 2 To str.Length - 1
            pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
            pt1.Text1 = str(i)
        Next

        ' The last column pads to bound 1 like the first, printing a single blank line when empty.
        str = StrList(4).本文
        If str.Length <= 1 Then
            ReDim Preserve str(1)
        End If


        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
        With pt
            .width = MokuhyoWidthDbl
        End With

        pt1 = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右, 1)
        With pt1
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.TopLeft
            .top += 10
            .Left += 1
            .height = addspace
        End With
        For i As Integer = 2 To str.Length - 1
            pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
            pt1.Text1 = str(i)
        Next

    End Sub
    ''' <summary>
    ''' Draws the lower part of page one at absolute positions starting from top 2090.
    ''' </summary>
    Private Sub PrintA4Doulbe_First_Footer(ByVal printType As Integer, ByVal PageNo As Integer, ByVal pdList As List(Of c印刷_Cell), ByVal kd1 As cデータ_予防計画書_基本情報1,
                                      ByRef FooterTop As Integer, ByVal printWidth As Integer)
        Dim tmpleft As Integer = 0
        Dim Aryboolean As Boolean()
        Dim Kd3 As cデータ_予防_基本チェックリスト
        Dim Str As String()

        Dim pt, pt1 As c印刷_Cell

        Dim tmpTop As Integer = FooterTop


        ' tmp records this top so the checklist caption can be placed 200 below it.
        Dim tmpkantenlefttop As Integer = 2090
        Dim tmp As Integer
        pt = New c印刷_Cell
        pdList.Add(pt)

        With pt
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .NoFrame = True
            .Text1 = "健康状態について"
            .Text2 = "□主治医意見書、健診結果、観察結果等を踏まえた留意点"
            .TextAlignH = en.印刷セル_テキスト印刷位置.TopLeft
            .Left = tmpleft
            .top = tmpkantenlefttop
            tmp = .top
            .height = 100
            .width = 300
        End With
        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.下, 1)

        pdList.Add(pt)
        With pt
            .NoFrame = False
            .top = .top + 0
            .height = 100
            .width = 1170
        End With
        Dim Madori As String()
        Madori = MakeSentence(健康状態, 35, vbNewLine, False)
        ReDim Preserve Madori(3)

        pt1 = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右, 1)
        With pt1
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = Madori(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.TopLeft
            .top += 10
            .height = 30
        End With

        For i As Integer = 2 To 3
            pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
            pt1.Text1 = Madori(i)
        Next

        ' The checklist caption is positioned from tmp (2090 + 200 = 2290), not from the previous
        ' cell.
        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.下, 1)
        With pt
            .Fontsize = 9
            .FontBold = True
            .NoFrame = True
            .Text1 = "基本チェックリストの（該当した質問項目数）／（質問項目数）をお書きください"
            .Text2 = "地域支援事業の場合は必要な事業プログラムの枠内の数字に○印をつけて下さい。"
            .TextAlignH = en.印刷セル_テキスト印刷位置.TopLeft
            .top = tmp + 200
            .height = 100
            .width = 300
        End With

        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.下, 1)
        With pt
            .NoFrame = False
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.TopLeft
            .top = .top + 0
            .height = 100
            .width = 180
        End With

        Dim ary As String() = {"生活管理", "運動不足", "栄養改善", "口腔内　　ケア", "閉じこもり予防", "物忘れ予防", "うつ予防"}

        pt1 = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
        With pt1
            ' Each name is wrapped at 5 and padded to bound 2, so a name spans at most two lines
            ' in a grey heading cell.
            Dim ss As String() = MakeSentence(ary(0), 5, vbNewLine, False)
            ReDim Preserve ss(2)
            .Text1 = ss(1)
            .Text2 = ss(2)
            .BackColor = 印刷グレー
        End With

        For i As Integer = 1 To 6
            pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
            Dim ss As String() = MakeSentence(ary(i), 5, vbNewLine, False)
            ReDim Preserve ss(2)
            pt1.Text1 = ss(1)
            pt1.Text2 = ss(2)
            pt1.BackColor = 印刷グレー
        Next

        pt = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.下, 1)
        With pt
            .Fontsize = 10
            .FontBold = True
            .NoFrame = False
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.ALL_Center
            .Left = tmpleft
            .height = 150
            .width = 180
        End With

        pt1 = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.右, 1)

        With pt1
            .Fontsize = 8
            .FontBold = False
            .NoFrame = True
            .Text1 = "予防給付"
            ' Exactly one of 予防給付 and 地域支援事業 gets a circle of 25, chosen by kd1.地域支援事業.
            If Not kd1.地域支援事業 Then .WithCircle = 25 Else .WithCircle = 0
            .TextAlignH = en.印刷セル_テキスト印刷位置.ALL_Center
            .Left += -5
            .height = 50
        End With
        pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
        pt1.Text1 = "または"
        pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.下, 1)
        pt1.Text1 = "地域支援事業"
        If kd1.地域支援事業 Then pt1.WithCircle = 25 Else pt1.WithCircle = 0

        ' The checklist record is loaded by this plan's FK_計画_基準 value.
        Kd3 = New cデータ_予防_基本チェックリスト
        Kd3.LoadData("T_サービス計画_予防_基本チェックリスト", String.Format("[FK_計画_基準] = '{0}'", FK_計画_基準), "")
        ' Each cell shows the matched count over a fixed question count, with a null count shown
        ' as 0. Example: a null 生活管理_数 prints "0／5". The denominators are 5, 5, 2, 3, 2, 3 and 5.
        Str = New String() {Null2Int(Kd3.生活管理_数) & "／5",
                            Null2Int(Kd3.運動不足_数) & "／5",
                            Null2Int(Kd3.栄養改善_数) & "／2",
                            Null2Int(Kd3.口腔内_数) & "／3",
                            Null2Int(Kd3.閉じこもり_数) & "／2",
                            Null2Int(Kd3.物忘れ_数) & "／3",
                            Null2Int(Kd3.うつ_数) & "／5"}

        ' These flags select which program counts get a circle; the order matches ary and Str.
        Aryboolean = New Boolean(6) {生活管理, 運動不足, 栄養改善, 口腔内ケア, 閉じこもり予防, 物忘れ予防, うつ予防}

        ' The first count cell is placed beside the program-type cell pt; each later one follows
        ' the previous count cell in the same row.
        For i As Integer = 0 To 6
            Dim ptTmp As c印刷_Cell = pt1
            If i = 0 Then
                pt1 = pt.CellCopy(pt, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
            Else
                pt1 = pt1.CellCopy(pt1, pdList, en.印刷セル_コピー方向.同じ行の次, 1)
            End If
            pt1.Text1 = Str(i)
            If Aryboolean(i) Then pt1.WithCircle = 50 Else pt1.WithCircle = 0
            ptTmp = Nothing
        Next

        ' Outside A3, this label stands in for the title and marks the page as 1 of 2.
        If Not m印刷処理.IsA3 Then
            pt = New c印刷_Cell
            pdList.Add(pt)
            With pt
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = True
                .NoFrame = True

                .Text1 = "支援計画書"
                If PropIni_.Is予防サービス計画印刷_原案印刷 Then
                    .Text1 += "（原案）"
                End If
                ' The label reads title, optional draft suffix, "１／２", the masked user name with
                ' "様", and "No:" with the plan number.
                .Text1 = .Text1 & "　１／２" & Space(2) & サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(kd1.FK_利用者) & " 様" & Space(2) & "No:" & kd1.計画書番号


                ' With TopRight alignment, width 0 and left 1770, the text is anchored at its
                ' right end at x = 1770.
                .TextAlignH = en.印刷セル_テキスト印刷位置.TopRight
                .Left = 1770
                .width = 0
                .top = 2730
                .height = 50
            End With
            pt = Nothing
        End If

    End Sub


End Class

