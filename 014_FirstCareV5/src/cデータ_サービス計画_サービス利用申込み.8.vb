' Builds the printed section for service type 16 of a service use application by appending layout
' cells to a shared cell list. printSyurui16 lays out a title band, rows for the desired start
' date, weekdays, times and frequency, and up to four lines of request notes, with a horizontal
' rule under each row. It then hands the same list to PrintParts主治医 for the seal area. Most cells
' are placed by copying an earlier cell with CellCopy in a given direction and then overriding
' some properties. Because of this, pOrigCell must point to the right cell before each rule or
' next-row copy.
Imports FCLib

Partial Public Class cデータ_サービス計画_サービス利用申込み : Inherits cデータ_基本

    'サービス種類16用


#Region "計画書印刷"
    'サービス利用申込書　種16
    Private Sub printSyurui16(pdList As List(Of c印刷_Cell), printWidth As Integer)

        Dim wStr As String
        Dim colorMidasi As Color
        Dim LEFT1 As Integer
        Dim CELL_TOP2MIDASI As Integer
        Dim CELL_Width1 As Integer
        Dim CELL_HEIGHT_IINZU10 As Integer
        Dim CELL_Width2 As Integer
        Dim pCell As c印刷_Cell
        Dim pOrigCell As c印刷_Cell
        ' Resized below to hold indices 0 to 4 once the notes text is split.
        Dim wS(0) As String
        Dim ship As Integer

        Dim wLeft1 As Integer
        Dim wLeft2 As Integer

        Dim Y曜日1 As String
        Dim Y曜日2 As String ' 木
        Dim Y曜日3 As String ' 木
        Dim Y月 As String ' 月
        Dim Y週 As String ' 回/週

        ' Light grey, used only as the background of the title band.
        colorMidasi = Color.FromArgb(212, 212, 212)
        CELL_HEIGHT_IINZU10 = 170
        CELL_TOP2MIDASI = 50
        LEFT1 = 30
        wLeft1 = 90
        wLeft2 = 280
        CELL_Width2 = 410
        ' The title band spans from the left margin to the printable width; for example,
        ' printWidth 2000 gives a band 1970 wide starting at 30.
        CELL_Width1 = printWidth - LEFT1

        ' Base vertical position of this section: the title sits at 1100, the start-date row at
        ' 1170 and the time row at 1250.
        ship = 1100

        'タイトルバーを印刷
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .NoFrame = True
            .BackColor = colorMidasi
            .left = LEFT1
            .top = ship
            .height = 30
            .width = CELL_Width1
        End With
        ' This label has the same top and height as the band and lies inside it horizontally (90
        ' to 390), so it overlaps the grey band with a near-white background.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【利用申込内容】"
            .left = wLeft1
            .top = ship
            .height = 30
            .width = 300
        End With


        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望利用開始日："
            .TextAlignH = en.印刷セル_テキスト印刷位置.行の左寄せ
            .NoFrame = True
            .left = wLeft1
            .top = ship + 70
            .height = 50
            .width = 320
        End With
        ' Kept as the row's first cell so the rule and the next row are positioned from the label
        ' rather than from the last cell copied to the right.
        pOrigCell = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            wStr = ""
            ' A null start date leaves the cell empty instead of printing " から" alone.
            If mAdo.isNullDate(利用開始日) = False Then
                wStr = fc.d日付関係.和暦YMD(利用開始日, False) & " から"
            End If
            .Text1 = wStr
            .TextAlignH = en.印刷セル_テキスト印刷位置.行の左寄せ
            .width = 450
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' Each empty weekday is replaced by three full-width spaces, so the remaining choices
            ' keep their printed positions.
            If 種類13_14_16_第１希望曜日 = "" Then
                Y曜日1 = "　　　"
            Else
                Y曜日1 = 種類13_14_16_第１希望曜日
            End If
            If 種類13_14_16_第２希望曜日 = "" Then
                Y曜日2 = "　　　"
            Else
                Y曜日2 = 種類13_14_16_第２希望曜日
            End If
            If 種類13_14_16_第３希望曜日 = "" Then
                Y曜日3 = "　　　"
            Else
                Y曜日3 = 種類13_14_16_第３希望曜日
            End If
            .Text1 = "希望曜日：　" & Y曜日1 & "  " & Y曜日2 & "  " & Y曜日3
            .TextAlignH = en.印刷セル_テキスト印刷位置.行の左寄せ
            .height = 50
        End With
        '罫線
        pCell = pCell.CellCopy(pOrigCell, pdList, en.印刷セル_コピー方向.下方向, 1)
        With pCell
            .AttrLine = True
            .FrameBold = 4
            ' Stretches the rule from its own left edge to the printable width. Moving the top
            ' down by the former height and then setting the height to zero turns the cell into a
            ' line along the bottom edge of the copied position.
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        pCell = pCell.CellCopy(pOrigCell, pdList, en.印刷セル_コピー方向.直下, 1)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望時間："
            ' The top is set absolutely (1250) rather than taken from the copy, which fixes the
            ' time row 80 below the start-date row.
            .top = ship + 150
            .TextAlignH = en.印刷セル_テキスト印刷位置.行の左寄せ
            .width = 320
            .height = 50
        End With

        pOrigCell = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' Y曜日1 and Y曜日2 are reused here for the from and to times; a null time becomes five
            ' spaces so the frequency text stays roughly in place.
            If mAdo.isNullDate(種類13_14_16_希望時間から) Then
                Y曜日1 = "     "
            Else
                Y曜日1 = fc.d日付関係.時間HM(種類13_14_16_希望時間から, False) & "　～"
            End If
            If mAdo.isNullDate(種類13_14_16_希望時間まで) Then
                Y曜日2 = "     "
            Else
                Y曜日2 = fc.d日付関係.時間HM(種類13_14_16_希望時間まで, False) & ""
            End If

            ' A blank or whitespace-only count prints as the placeholder "  回", for both the
            ' weekly and the monthly value.
            If Trim(種類13_14_16_希望利用日_週) = "" Then
                Y週 = "  回"
            Else
                Y週 = 種類13_14_16_希望利用日_週
            End If
            If Trim(種類13_14_16_希望利用日_月) = "" Then
                Y月 = "  回"
            Else
                Y月 = 種類13_14_16_希望利用日_月
            End If

            .Text1 = Y曜日1 & "  " & Y曜日2 & "　　　　【週 " & Y週 & " または 月 " & Y月 & "】"
            .TextAlignH = en.印刷セル_テキスト印刷位置.行の左寄せ
            .height = 50
        End With
        '罫線
        pCell = pCell.CellCopy(pOrigCell, pdList, en.印刷セル_コピー方向.下方向, 1)
        With pCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        pCell = pCell.CellCopy(pOrigCell, pdList, en.印刷セル_コピー方向.直下, 1)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False

            .Text1 = "依頼内容："
            .TextAlignH = en.印刷セル_テキスト印刷位置.行の左寄せ
            .left = wLeft1
            .height = 40
            .width = 200
            ' Unlike the time row, this top is relative: 50 is added to whatever top the copy
            ' below the time label received.
            .top = .top + 50
        End With
        ' The notes are split into lines by MakeSentence, called with 34 and vbCrLf; only elements
        ' 1 to 4 are printed below.
        wS = m印刷処理.MakeSentence(備考, 34, vbCrLf, False)
        ' Forces the array to exactly five elements. Indexes 1 to 4 therefore exist even for short
        ' notes, with missing entries left as Nothing, and any lines past index 4 are dropped.
        ReDim Preserve wS(4)
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = wS(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.行の左寄せ

        End With
        ' From here each note line follows the same pattern: a rule under the current line cell,
        ' then the next line directly below it. pOrigCell moves to the new line each time.
        pOrigCell = pCell
        pCell = pCell.CellCopy(pOrigCell, pdList, en.印刷セル_コピー方向.下方向, 1)
        With pCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        pCell = pCell.CellCopy(pOrigCell, pdList, en.印刷セル_コピー方向.直下, 1)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = wS(2)
            .TextAlignH = en.印刷セル_テキスト印刷位置.行の左寄せ
        End With
        pOrigCell = pCell
        pCell = pCell.CellCopy(pOrigCell, pdList, en.印刷セル_コピー方向.下方向, 1)
        With pCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        pCell = pCell.CellCopy(pOrigCell, pdList, en.印刷セル_コピー方向.直下, 1)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = wS(3)
            .TextAlignH = en.印刷セル_テキスト印刷位置.行の左寄せ
        End With
        pOrigCell = pCell
        pCell = pCell.CellCopy(pOrigCell, pdList, en.印刷セル_コピー方向.下方向, 1)
        With pCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        pCell = pCell.CellCopy(pOrigCell, pdList, en.印刷セル_コピー方向.直下, 1)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = wS(4)
            .TextAlignH = en.印刷セル_テキスト印刷位置.行の左寄せ
        End With
        pOrigCell = pCell
        ' The rule under the fourth note line closes the block; the seal section after it starts
        ' at the fixed top 1750, regardless of where these rows end.
        pCell = pCell.CellCopy(pOrigCell, pdList, en.印刷セル_コピー方向.下方向, 1)
        With pCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        '---------------------------------------------------------------------------------
        '印鑑
        PrintParts主治医(pdList, printWidth, LEFT1, wLeft1, 1750, CELL_Width1, colorMidasi)

    End Sub

#End Region

End Class
