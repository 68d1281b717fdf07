' Lays out the 利用申込内容 block of a service-use application form as print cells, starting at a fixed
' vertical position of 1100 and working downward row by row. Each row pairs a label cell with
' value cells whose text is built from this object's 利用開始日, 備考 and 種類15_ fields, and most rows get
' a zero-height line cell underneath as an underline. The first two cells are added to the
' caller's pdList directly, and every later cell comes from CellCopy, which is given a source
' cell, pdList and a direction (横, 下 or 縦). The variables wTitle and wcell hold the anchor cells
' that later copies start from, so the order of the statements decides where each row lands.
' Emergency-contact name, postal code, address and phone number are passed through
' ConvertSecretString with an ini print option before they are placed.
Partial Public Class cデータ_サービス計画_サービス利用申込み
    Inherits cデータ_基本

    ''' <summary>
    ''' Appends the cells for this block to pdList, which is also the list handed to every CellCopy
    ''' call. printWidth is the right-hand limit that every underline stretches to. Coordinates are
    ''' absolute, from lineTop = 1100 downward, so the caller must reserve that area of the page.
    ''' </summary>
    Private Sub printSyurui15(pdList As List(Of c印刷_Cell), printWidth As Integer)
        Dim nowcolor As Color = Color.FromArgb(212, 212, 212)
        Dim height As Integer = 170
        Dim leftmargin As Integer = 50
        Dim leftmargin2 As Integer = 30
        Dim leftmargin3 As Integer = 90
        Dim leftmargin4 As Integer = 280
        Dim rightmargin As Integer = 410
        ' The header band runs from x = 30 to the right edge. For example, printWidth 2000 gives a
        ' band width of 1970.
        Dim lineMargin As Integer = printWidth - leftmargin2
        Dim lineTop As Integer = 1100
        Dim workTop As Integer = lineTop

        ' A frameless grey band, 30 high, behind the section heading.
        Dim w As New c印刷_Cell
        pdList.Add(w)
        With w
            .NoFrame = True
            .BackColor = nowcolor
            .left = leftmargin2
            .top = workTop
            .height = 30
            .width = lineMargin
        End With
        ' The heading sits on the band at x = 90 with a near-white background, so only the band to
        ' the left and right of it stays grey.
        w = New c印刷_Cell
        pdList.Add(w)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【利用申込内容】"
            .left = leftmargin3
            .top = workTop
            .height = 30
            .width = 300
        End With

        ' The first label row is placed at a fixed offset: 1100 + 70 = 1170.
        w = New c印刷_Cell
        pdList.Add(w)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望利用開始日："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .NoFrame = True
            .left = leftmargin3
            .top = workTop + 70
            .height = 50
            .width = 320
        End With
        ' Keeps the label cell so that the underline and the next row can be copied from it after
        ' w has moved on to the value cell.
        Dim wTitle As c印刷_Cell = w
        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            Dim s As String = ""
            ' A null start date leaves the value empty. Otherwise it prints as a Japanese-era
            ' year/month/day followed by " から".
            If FCLib.mAdo.isNullDate(Me.利用開始日) = False Then
                s = FCLib.fc.d日付関係.和暦YMD(Me.利用開始日, False) & " から"
            End If
            .Text1 = s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 130
        End With
        ' The underline pattern: a copy of the row's anchor cell has its own height added to its
        ' top and its height set to 0. It becomes a line with frame weight 4 that runs from its
        ' left edge to printWidth. The same pattern closes the rows below.
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        ' The next row is copied vertically from the label, then its top is overwritten with a
        ' fixed 1100 + 150 = 1250, so it does not depend on where the copy landed.
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)

        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望曜日："
            .top = workTop + 150
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .height = 50
        End With
        wTitle = w

        ' wcell remembers the 希望曜日 label, so that the underline after the first-preference row is
        ' drawn from the label's column rather than from the value cell.
        Dim wcell As c印刷_Cell = w
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            Dim s As String
            ' Each weekday flag adds ■ when True and □ otherwise, in Monday-to-Sunday order. For
            ' example, only 月 and 水 set gives "■月  □火  ■水  □木  □金  □土  □日  ".
            If 種類15_第１希望_月 = True Then s = "■月  " Else s = "□月  "
            If 種類15_第１希望_火 = True Then s &= "■火  " Else s &= "□火  "
            If 種類15_第１希望_水 = True Then s &= "■水  " Else s &= "□水  "
            If 種類15_第１希望_木 = True Then s &= "■木  " Else s &= "□木  "
            If 種類15_第１希望_金 = True Then s &= "■金  " Else s &= "□金  "
            If 種類15_第１希望_土 = True Then s &= "■土  " Else s &= "□土  "
            If 種類15_第１希望_日 = True Then s &= "■日  " Else s &= "□日  "
            .Text1 = "第１希望：　" & s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .height = 50
        End With
        wTitle = w

        w = w.CellCopy(wcell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        ' The second-preference row is copied downward from the first-preference value cell, so it
        ' lines up under the weekday boxes rather than under the label.
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            Dim s As String
            If 種類15_第２希望_月 = True Then s = "■月  " Else s = "□月  "
            If 種類15_第２希望_火 = True Then s &= "■火  " Else s &= "□火  "
            If 種類15_第２希望_水 = True Then s &= "■水  " Else s &= "□水  "
            If 種類15_第２希望_木 = True Then s &= "■木  " Else s &= "□木  "
            If 種類15_第２希望_金 = True Then s &= "■金  " Else s &= "□金  "
            If 種類15_第２希望_土 = True Then s &= "■土  " Else s &= "□土  "
            If 種類15_第２希望_日 = True Then s &= "■日  " Else s &= "□日  "
            .Text1 = "第２希望：　" & s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .height = 50
        End With
        wTitle = w
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        ' This copy is taken from the second-preference value cell, so the left edge is reset to
        ' 90 to bring the 希望回数 label back to the label column. The extra 20 on top opens a gap
        ' before the new section.
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)

        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望回数："
            .left = leftmargin3
            .top = .top + 20
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .height = 50
        End With
        wTitle = w

        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            Dim s As String
            ' A blank or whitespace-only weekly count prints a "  回" placeholder, so the form
            ' shows a space to fill in. Any other text is printed exactly as entered.
            If Trim(種類15_希望利用日_週) = "" Then
                s = "  回"
            Else
                s = 種類15_希望利用日_週
            End If
            .Text1 = "週　" & s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 130
        End With

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)

        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望サービス："
            ' The 20-unit gap again separates the 希望サービス section from the row above.
            .top = .top + 20
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .height = 50
        End With
        wTitle = w
        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            Dim s As String
            ' Five fixed service options, each shown as ■ when its flag is True and □ when it is
            ' not, always in the same order.
            If 種類15_希望サービス_レクリエーション = True Then
                s = "■ﾚｸﾘｴｰｼｮﾝ　　"
            Else
                s = "□ﾚｸﾘｴｰｼｮﾝ　　"
            End If
            If 種類15_希望サービス_機能訓練 = True Then
                s &= "■機能訓練　　"
            Else
                s &= "□機能訓練　　"
            End If
            If 種類15_希望サービス_入浴 = True Then
                s &= "■入浴　　"
            Else
                s &= "□入浴　　"
            End If
            If 種類15_希望サービス_送迎 = True Then
                s &= "■送迎　　"
            Else
                s &= "□送迎　　"
            End If
            If 種類15_希望サービス_食事 = True Then
                s &= "■食事　　"
            Else
                s &= "□食事　　"
            End If
            .Text1 = s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 130
        End With

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)

        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "身体の状況："
            .top = .top + 20
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .height = 50
        End With
        wTitle = w

        ' This label sits to the right of the 身体の状況 section title, so the three state rows below
        ' it form a second column.
        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "機能障害の有無："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 350
        End With

        ' wcell keeps the 機能障害の有無 label so that the 既往症 row can be copied down from it and stay in
        ' the same column after w moves right.
        wcell = w

        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            Dim s As String
            ' Three-way radio display: "有り" fills the second circle, "無し" fills the first, and any
            ' other value, including an empty one, leaves both circles open.
            If 種類15_機能障害_有無 = "有り" Then
                s = "○無し　●有り（　　　　　　　　　　　　　　　　）"
            ElseIf 種類15_機能障害_有無 = "無し" Then
                s = "●無し　○有り（　　　　　　　　　　　　　　　　）"
            Else
                s = "○無し　○有り（　　　　　　　　　　　　　　　　）"
            End If
            .Text1 = s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 300
        End With

        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' The free text is cut to its first 15 characters and pushed right with leading
            ' full-width spaces, so it falls roughly inside the parentheses of the row above.
            ' Longer text does not print past 15 characters.
            .Text1 = "　　　　　　　　 " & Mid(種類15_機能障害_テキスト, 1, 15)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 300
        End With

        ' The underline for this pair of rows is copied from the 身体の状況 title cell, so it starts at
        ' the section's left edge.
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        ' Copied from wcell, so 既往症 sits under 機能障害 in the inner column. From here wTitle follows
        ' the inner column for the rows that come after.
        w = w.CellCopy(wcell, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)

        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "既往症の有無："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 350
        End With
        wTitle = w

        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            Dim s As String
            If 種類15_既往症_有無 = "有り" Then
                s = "○無し　●有り（　　　　　　　　　　　　　　　　）"
            ElseIf 種類15_既往症_有無 = "無し" Then
                s = "●無し　○有り（　　　　　　　　　　　　　　　　）"
            Else
                s = "○無し　○有り（　　　　　　　　　　　　　　　　）"
            End If
            .Text1 = s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 300
        End With

        ' The second line of the 既往症 entry, built the same way, holding the first 15 characters of
        ' the free text.
        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "　　　　　　　　 " & Mid(種類15_既往症_テキスト, 1, 15)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 300
        End With

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)

        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "使用薬の有無："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 350
        End With
        wTitle = w

        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            Dim s As String
            If 種類15_使用薬_有無 = "有り" Then
                s = "○無し　●有り（　　　　　　　　　　　　　　　　）"
            ElseIf 種類15_使用薬_有無 = "無し" Then
                s = "●無し　○有り（　　　　　　　　　　　　　　　　）"
            Else
                s = "○無し　○有り（　　　　　　　　　　　　　　　　）"
            End If
            .Text1 = s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 300
        End With

        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "　　　　　　　　 " & Mid(種類15_使用薬_テキスト, 1, 15)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 300
        End With

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With

        ' A second line cell, also copied downward from the 使用薬 label and given the same underline
        ' settings.
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)

        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "アレルギーの有無："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 350
        End With
        wTitle = w

        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            Dim s As String
            If 種類15_アレルギー_有無 = "有り" Then
                s = "○無し　●有り（　　　　　　　　　　　　　　　　）"
            ElseIf 種類15_アレルギー_有無 = "無し" Then
                s = "●無し　○有り（　　　　　　　　　　　　　　　　）"
            Else
                s = "○無し　○有り（　　　　　　　　　　　　　　　　）"
            End If
            .Text1 = s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 300
        End With

        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "　　　　　　　　 " & Mid(種類15_アレルギー_テキスト, 1, 15)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 300
        End With

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)

        ' The 自宅周辺 section goes back to the outer label column at x = 90 with a 20-unit gap, and
        ' its label width is restored to 320.
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "自宅周辺の状況："
            .left = leftmargin3
            .top = .top + 20
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .height = 50
            .width = 320
        End With

        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            Dim s As String
            ' Only one housing type can be filled. A value that matches none of 戸建て, 高層住宅 or アパート
            ' leaves all three circles open. The free-text detail is appended after the circles
            ' without any length limit.
            If 種類15_自宅の状況 = "戸建て" Then
                s = "●戸建て　"
            Else
                s = "○戸建て　"
            End If
            If 種類15_自宅の状況 = "高層住宅" Then
                s &= "●高層住宅　"
            Else
                s &= "○高層住宅　"
            End If
            If 種類15_自宅の状況 = "アパート" Then
                s &= "●アパート　"
            Else
                s &= "○アパート　"
            End If
            .Text1 = "自宅：　" & s & "　　" & 種類15_自宅の状況_テキスト
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 350
        End With

        wTitle = w
        ' wTitle and wcell both point at the 自宅 value cell. The underline below resets its own
        ' left edge, and the stair/elevator row is copied down from this cell into the value
        ' column.
        wcell = w

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            ' Unlike the other underlines, this one is pinned to x = 90 with width printWidth −
            ' 90, so it spans from the label column even though it was copied from the value cell.
            .width = printWidth - leftmargin3
            .left = leftmargin3
            .top = .top + .height
            .height = 0
        End With

        w = w.CellCopy(wcell, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            Dim s As String
            ' Two independent three-way indicators on one line, each with the same rule: "有り"
            ' fills the second circle, "無し" fills the first, and anything else leaves both open.
            If 種類15_玄関までの段差_有無 = "有り" Then
                s = "○無し　●有り　"
            ElseIf 種類15_玄関までの段差_有無 = "無し" Then
                s = "●無し　○有り　"
            Else
                s = "○無し　○有り　"
            End If
            Dim e As String
            If 種類15_エレベーター_有無 = "有り" Then
                e = "○無し　●有り　"
            ElseIf 種類15_エレベーター_有無 = "無し" Then
                e = "●無し　○有り　"
            Else
                e = "○無し　○有り　"
            End If
            .Text1 = "玄関までの段差： 　　" & s & "　エレベーター： " & e
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 350
        End With
        wTitle = w
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            Dim s As String
            ' Same three-way rule, for narrow lanes near the home.
            If 種類15_周辺に狭い路地_有無 = "有り" Then
                s = "○無し　●有り　"
            ElseIf 種類15_周辺に狭い路地_有無 = "無し" Then
                s = "●無し　○有り　"
            Else
                s = "○無し　○有り　"
            End If
            .Text1 = "自宅周辺に狭い路地： " & s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 350
        End With
        wTitle = w

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)

        ' The 備考 label returns to x = 90 with a 30-unit gap and a smaller 40-high cell, so the
        ' remark lines are tighter than the rows above.
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "備考："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .left = leftmargin3
            .height = 40
            .width = 200
            .top = .top + 30
        End With

        ' MakeSentence is given the remarks, 34 and vbCrLf, and returns a string array. ReDim
        ' Preserve fixes the upper bound at 4, so indices 1 to 4 can be read even when fewer
        ' pieces come back (those slots are Nothing), and any pieces beyond index 4 are dropped.
        ' Only indices 1 to 4 are printed.
        Dim work() As String = MakeSentence(備考, 34, vbCrLf, False)
        ReDim Preserve work(4)

        ' The first remark line goes to the right of the label. The remaining three are copied
        ' downward from the previous remark cell, each with its own underline, so the remarks form
        ' four ruled lines.
        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10

            .Text1 = work(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
        End With
        wTitle = w

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = work(2)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
        End With
        wTitle = w

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = work(3)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
        End With
        wTitle = w

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = work(4)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
        End With
        wTitle = w

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With
        ' The 緊急連絡先 section goes back to the label column at x = 90 with a 20-unit gap, like the
        ' other section titles.
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "緊急連絡先："
            .left = leftmargin3
            .top = .top + 20
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .height = 50
            .width = 320
        End With

        w = w.CellCopy(w, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' Five full-width spaces are appended to the converted name and the result is cut to
            ' 10 characters, giving min(length + 5, 10). For example, a 3-character name becomes 8
            ' characters, while a 12-character name is cut to 10. 続柄 is printed as stored and is
            ' not passed through ConvertSecretString.
            .Text1 = "氏名：　" & Mid(ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 種類15_緊急_氏名, 0) & "　　　　　", 1, 10) & "　続柄：　" & 種類15_緊急_続柄
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 350
        End With

        wTitle = w
        wcell = w

        ' As with the 自宅 row, this underline is pinned to x = 90 even though it was copied from
        ' the name value cell.
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - leftmargin3
            .left = leftmargin3
            .top = .top + .height
            .height = 0
        End With

        ' The postal code and prefecture are joined with a space before conversion, and "〒" is
        ' prefixed after it, so the symbol prints whatever the print option setting is.
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "〒" & ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 種類15_緊急_住所_郵便 & " " & 種類15_緊急_住所_都道府県, 0)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 350
        End With
        wTitle = w
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With

        ' The city and street address are joined, converted, then passed to MakeSentence with 35.
        ' ReDim Preserve keeps the bound at 1, so only index 1 is printed and any later pieces of
        ' the address are dropped.
        work = MakeSentence(ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 種類15_緊急_住所_市区町村 & 種類15_緊急_住所, 0), 35, vbCrLf, False)
        ReDim Preserve work(1)
        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = work(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 350
        End With
        wTitle = w

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)
        With w
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' The phone number passes through the same conversion. After its underline the method
            ' ends without returning a position, so any cells added by the caller are placed
            ' independently.
            .Text1 = "TEL: " & ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 種類15_緊急_TEL, 0)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.上_左
            .width = 350
        End With
        wTitle = w

        w = w.CellCopy(wTitle, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - w.left
            .top = .top + .height
            .height = 0
        End With

    End Sub

End Class
