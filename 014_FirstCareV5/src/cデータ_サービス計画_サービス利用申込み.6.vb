' Appends the print cells for the type-21 application body to the caller's cell list, building
' them in order from top to bottom. The list receives a shaded heading band and two preferred date
' ranges with day counts and transport marks. Four health items follow, each with a yes/no mark
' and a short note, then marks for access to the home and up to four lines of the 備考 text, before
' the shared list is passed to PrintParts主治医. Almost every cell is made by CellCopy from an
' earlier cell. The variable itaku tracks the row anchor from which both the next row and the thin
' rule beneath it are derived, and baseCell holds a second anchor where a row must line up with a
' different cell.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class cデータ_サービス計画_サービス利用申込み
    Inherits cデータ_基本


    ''' <summary>
    ''' Adds cells to pdList starting at y=1100 and does not print anything itself. printWidth is
    ''' the right edge that every full-width rule reaches, because those rules get width =
    ''' printWidth - left.
    ''' </summary>
    Private Sub printSyurui21(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer)

        '--------------------------------------------------------------------------------------------
        'データ
        '--------------------------------------------------------------------------------------------
        Dim fromstr As String
        Dim tostr As String
        ' Trnstr is reused for every mark string below, and WKstr for the day counts and the
        ' elevator marks. Each is assigned on every path before it is read.
        Dim Trnstr As String
        Dim WKstr As String
        Dim HopeStr1 As String
        Dim HopeStr2 As String

        '--------------------------------------------------------------------------------------------
        'エリア定数
        '--------------------------------------------------------------------------------------------
        Dim HanniColor As Color = Color.FromArgb(212, 212, 212)

        Dim pdHead1Left As Integer = 170   '項目タイトル
        Dim pdHead2Left As Integer = 50    '変更後
        ' Left0 is the left edge of the shaded band and Left1 is the left edge of the labels and
        ' rules. width0 makes the band end at printWidth.
        Dim Left0 As Integer = 30
        Dim Left1 As Integer = 90
        Dim Left2 As Integer = 280
        Dim Left3 As Integer = 410

        Dim width0 As Integer = printWidth - Left0

        ' Only the first three cells use postY directly. Every later row is placed relative to an
        ' earlier cell, so changing postY moves the whole block.
        Dim postY As Integer = 1100


        ' itaku is the cell that the next row and its underline are copied from. baseCell is kept
        ' for rows that must align with a different cell than itaku.
        Dim baseCell As c印刷_Cell
        Dim wkCell As c印刷_Cell = New c印刷_Cell()
        Dim itaku As c印刷_Cell

        ' This frameless grey band is 30 high, spans the full width and marks the start of the
        ' section. The title cell below shares its top and has an almost-white background.
        pdList.Add(wkCell)
        With wkCell
            .NoFrame = True
            .BackColor = HanniColor
            .left = Left0
            .top = postY
            .height = 30
            .width = width0
        End With

        wkCell = New c印刷_Cell()
        pdList.Add(wkCell)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【利用申込内容】"
            .left = Left1
            .top = postY
            .height = 30
            .width = 300
        End With

        wkCell = New c印刷_Cell()
        pdList.Add(wkCell)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望期間："
            .TextAlignH = 0
            .NoFrame = True
            .left = Left1
            .top = postY + 70
            .height = 50
            .width = 320
        End With

        ' The 希望期間 label becomes the source for the first-preference text, which is copied from it
        ' with code 1.
        itaku = wkCell

        wkCell = wkCell.CellCopy(wkCell, pdList, 1, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10

            ' A missing date is replaced by a fixed run of spaces, so the 〜, the day count and the
            ' transport mark keep their places on the line.
            fromstr = ""
            If isNullDate(種類21_利用希望日１から) = False Then
                fromstr = fc.d日付関係.和暦YMD(種類21_利用希望日１から, False)
            Else
                fromstr = "      　　　　"
            End If
            tostr = ""
            If isNullDate(種類21_利用希望日１まで) = False Then
                tostr = fc.d日付関係.和暦YMD(種類21_利用希望日１まで, False)
            Else
                tostr = "      　　　　"
            End If
            ' The count includes both end days, and both dates must be present. For example, the
            ' 1st to the 3rd gives DateDiff 2, plus 1, printed as (3日間). A to-date before the
            ' from-date gives zero or a negative number, which is printed unchanged.
            If isNullDate(種類21_利用希望日１から) = False And isNullDate(種類21_利用希望日１まで) = False Then
                WKstr = Format(DateDiff("d", 種類21_利用希望日１から, 種類21_利用希望日１まで) + 1, "##0")
                WKstr = "(" & WKstr & "日間)"
            Else
                WKstr = "     　　"
            End If
            ' Only the exact value 有り fills the box. Any other value, including an empty one,
            ' leaves it hollow.
            If 種類21_送迎サービス１ = "有り" Then
                Trnstr = "■送迎サービス利用"
            Else
                Trnstr = "□送迎サービス利用"
            End If
            .Text1 = "第１希望：" & fromstr & "～" & tostr & WKstr & Trnstr

            .TextAlignH = 0
            .height = 50
        End With
        ' The first-preference text becomes the anchor. The rule copied from it with code 0 is
        ' moved to its bottom edge by adding its height, then given height 0 and AttrLine with
        ' FrameBold 4. The same rule pattern follows every row below.
        itaku = wkCell
        wkCell = wkCell.CellCopy(wkCell, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            ' This rule sets left to Left1 explicitly and spans to printWidth. Later rules keep
            ' the left from the copy and use printWidth - .left to reach the same right edge.
            .width = printWidth - Left1
            .top = .top + .height
            .left = Left1
            .height = 0
        End With
        ' The second-preference row is copied from itaku, the first-preference text, with code 2.
        ' It repeats the same date, count and transport logic using HopeStr1 and HopeStr2.
        wkCell = wkCell.CellCopy(itaku, pdList, 2, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10

            HopeStr1 = ""
            If isNullDate(種類21_利用希望日２から) = False Then
                HopeStr1 = fc.d日付関係.和暦YMD(種類21_利用希望日２から, False)
            Else
                HopeStr1 = "      　　　　"
            End If
            HopeStr2 = ""
            If isNullDate(種類21_利用希望日２まで) = False Then
                HopeStr2 = fc.d日付関係.和暦YMD(種類21_利用希望日２まで, False)
            Else
                HopeStr2 = "      　　　　"
            End If
            ' Same inclusive day count as the first preference. It applies only when both
            ' second-preference dates are present, and otherwise uses blank padding.
            If isNullDate(種類21_利用希望日２から) = False And isNullDate(種類21_利用希望日２まで) = False Then
                WKstr = Format(DateDiff("d", 種類21_利用希望日２から, 種類21_利用希望日２まで) + 1, "##0")
                WKstr = "(" & WKstr & "日間)"
            Else
                WKstr = "     　　"
            End If
            If 種類21_送迎サービス２ = "有り" Then
                Trnstr = "■送迎サービス利用"
            Else
                Trnstr = "□送迎サービス利用"
            End If
            .Text1 = "第２希望：" & HopeStr1 & "～" & HopeStr2 & WKstr & Trnstr
            .TextAlignH = 0
            .height = 50
        End With
        itaku = wkCell
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With


        ' The health block starts from the second-preference row with an extra gap of 20 and
        ' returns to Left1.
        wkCell = wkCell.CellCopy(itaku, pdList, 2, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "身体の状況："
            .top = .top + 20
            .TextAlignH = 0
            .left = Left1
            .height = 50
        End With

        itaku = wkCell

        wkCell = wkCell.CellCopy(wkCell, pdList, 1, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "機能障害の有無："
            .TextAlignH = 0
            .width = 350
        End With
        ' baseCell remembers the 機能障害 label so that the 既往症 row is copied from it rather than from
        ' the 身体の状況 label. This keeps all item rows aligned in one column.
        baseCell = wkCell
        wkCell = wkCell.CellCopy(wkCell, pdList, 1, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' There are three outcomes: 有り fills the right mark, 無し fills the left mark, and any
            ' other value, including empty, leaves both hollow. The same rule is repeated for 既往症,
            ' 使用薬 and アレルギー.
            If 種類21_機能障害_有無 = "有り" Then
                Trnstr = "○無し　●有り（　　　　　　　　　　　　　　　　）"
            ElseIf 種類21_機能障害_有無 = "無し" Then
                Trnstr = "●無し　○有り（　　　　　　　　　　　　　　　　）"
            Else
                Trnstr = "○無し　○有り（　　　　　　　　　　　　　　　　）"
            End If
            .Text1 = Trnstr

            .TextAlignH = 0
            .width = 300
        End With
        wkCell = wkCell.CellCopy(wkCell, pdList, 0, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' Prints at most the first 15 characters of the note after fixed padding. Mid returns
            ' the whole string when it is shorter than 15.
            .Text1 = "　　　　　　　　 " & Mid(種類21_機能障害_テキスト, 1, 15)

            .TextAlignH = 0
            .width = 300
        End With
        ' This rule is copied from itaku, which is the label of the current row, so it starts at
        ' the label's left edge rather than at the mark text.
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' Copied with code 2 from baseCell, the 機能障害 label, so this label sits in the same column
        ' as the row above.
        wkCell = wkCell.CellCopy(baseCell, pdList, 2, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "既往症の有無："
            .TextAlignH = 0
            .width = 350
        End With
        itaku = wkCell

        wkCell = wkCell.CellCopy(wkCell, pdList, 1, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            If 種類21_既往症_有無 = "有り" Then
                Trnstr = "○無し　●有り（　　　　　　　　　　　　　　　　）"
            ElseIf 種類21_既往症_有無 = "無し" Then
                Trnstr = "●無し　○有り（　　　　　　　　　　　　　　　　）"
            Else
                Trnstr = "○無し　○有り（　　　　　　　　　　　　　　　　）"
            End If
            .Text1 = Trnstr

            .TextAlignH = 0
            .width = 300
        End With
        wkCell = wkCell.CellCopy(wkCell, pdList, 0, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "　　　　　　　　 " & Mid(種類21_既往症_テキスト, 1, 15)

            .TextAlignH = 0
            .width = 300
        End With
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        ' The 使用薬 row is copied from the 既往症 label, which is now itaku, and follows the same
        ' label, mark, note and rule sequence.
        wkCell = wkCell.CellCopy(itaku, pdList, 2, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "使用薬の有無："
            .TextAlignH = 0
            .width = 350
        End With
        itaku = wkCell
        wkCell = wkCell.CellCopy(wkCell, pdList, 1, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            If 種類21_使用薬_有無 = "有り" Then
                Trnstr = "○無し　●有り（　　　　　　　　　　　　　　　　）"
            ElseIf 種類21_使用薬_有無 = "無し" Then
                Trnstr = "●無し　○有り（　　　　　　　　　　　　　　　　）"
            Else
                Trnstr = "○無し　○有り（　　　　　　　　　　　　　　　　）"
            End If
            .Text1 = Trnstr

            .TextAlignH = 0
            .width = 300
        End With
        wkCell = wkCell.CellCopy(wkCell, pdList, 0, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "　　　　　　　　 " & Mid(種類21_使用薬_テキスト, 1, 15)

            .TextAlignH = 0
            .width = 300
        End With
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        ' A second rule is built from the same anchor with the same settings as the rule just
        ' above it.
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        wkCell = wkCell.CellCopy(itaku, pdList, 2, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "アレルギーの有無："
            .TextAlignH = 0
            .width = 350
        End With
        itaku = wkCell
        wkCell = wkCell.CellCopy(wkCell, pdList, 1, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            If 種類21_アレルギー_有無 = "有り" Then
                Trnstr = "○無し　●有り（　　　　　　　　　　　　　　　　）"
            ElseIf 種類21_アレルギー_有無 = "無し" Then
                Trnstr = "●無し　○有り（　　　　　　　　　　　　　　　　）"
            Else
                Trnstr = "○無し　○有り（　　　　　　　　　　　　　　　　）"
            End If
            .Text1 = Trnstr

            .TextAlignH = 0
            .width = 300
        End With
        wkCell = wkCell.CellCopy(wkCell, pdList, 0, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "　　　　　　　　 " & Mid(種類21_アレルギー_テキスト, 1, 15)

            .TextAlignH = 0
            .width = 300
        End With
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        ' The home block starts at Left1 with an extra gap of 20. Its height and width are set
        ' explicitly here instead of being taken from the copied cell.
        wkCell = wkCell.CellCopy(itaku, pdList, 2, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "自宅周辺の状況："
            .left = Left1
            .top = .top + 20
            .TextAlignH = 0
            .height = 50
            .width = 320
        End With


        wkCell = wkCell.CellCopy(wkCell, pdList, 1, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' Each housing type is compared separately, so at most one mark is filled. A value
            ' that matches none of them leaves all three hollow. The free text is appended in
            ' full, without the 15-character cut used for the health notes.
            If 種類21_自宅の状況 = "戸建て" Then
                Trnstr = "●戸建て　"
            Else
                Trnstr = "○戸建て　"
            End If
            If 種類21_自宅の状況 = "高層住宅" Then
                Trnstr = Trnstr & "●高層住宅　"
            Else
                Trnstr = Trnstr & "○高層住宅　"
            End If
            If 種類21_自宅の状況 = "アパート" Then
                Trnstr = Trnstr & "●アパート　"
            Else
                Trnstr = Trnstr & "○アパート　"
            End If
            .Text1 = "自宅：　" & Trnstr & "　　" & 種類21_自宅の状況_テキスト

            .TextAlignH = 0
            .width = 350
        End With
        itaku = wkCell
        ' Both anchors point at the home row here, so the next copy from baseCell starts from the
        ' same cell as itaku.
        baseCell = wkCell
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - Left1
            .top = .top + .height
            .left = Left1
            .height = 0
        End With
        wkCell = wkCell.CellCopy(baseCell, pdList, 2, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' The step and elevator marks share one line, built in Trnstr and WKstr with the same
            ' three-way rule as the health items.
            If 種類21_玄関までの段差_有無 = "有り" Then
                Trnstr = "○無し　●有り　"
            ElseIf 種類21_玄関までの段差_有無 = "無し" Then
                Trnstr = "●無し　○有り　"
            Else
                Trnstr = "○無し　○有り　"
            End If
            If 種類21_エレベーター_有無 = "有り" Then
                WKstr = "○無し　●有り　"
            ElseIf 種類21_エレベーター_有無 = "無し" Then
                WKstr = "●無し　○有り　"
            Else
                WKstr = "○無し　○有り　"
            End If
            .Text1 = "玄関までの段差： 　　" & Trnstr & "　エレベーター： " & WKstr

            .TextAlignH = 0
            .width = 350
        End With

        itaku = wkCell
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        wkCell = wkCell.CellCopy(itaku, pdList, 2, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' Only this row's width is 500. The rule under it still ends at printWidth.
            If 種類21_周辺に狭い路地_有無 = "有り" Then
                Trnstr = "○無し　●有り　"
            ElseIf 種類21_周辺に狭い路地_有無 = "無し" Then
                Trnstr = "●無し　○有り　"
            Else
                Trnstr = "○無し　○有り　"
            End If

            .Text1 = "自宅周辺に狭い路地： " & Trnstr

            .TextAlignH = 0
            .width = 500
        End With


        itaku = wkCell
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        wkCell = wkCell.CellCopy(itaku, pdList, 2, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "依頼内容："
            .TextAlignH = 0
            .left = Left1
            .height = 40
            .width = 200
            ' An extra gap of 50 separates the request block from the home block.
            .top = .top + 50
        End With

        ' The array that MakeSentence returns for 備考 (called with 34 and vbCrLf) is resized to
        ' upper bound 4. This guarantees that indexes 1 to 4 exist, drops anything past index 4
        ' and leaves missing entries as Nothing. Index 0 is never printed, so at most four lines
        ' appear.
        Dim fArray(0) As String
        fArray = MakeSentence(備考, 34, vbCrLf, False)
        ReDim Preserve fArray(4)

        wkCell = wkCell.CellCopy(wkCell, pdList, 1, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = fArray(1)
            .TextAlignH = 0
        End With
        itaku = wkCell
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        wkCell = wkCell.CellCopy(itaku, pdList, 2, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = fArray(2)
            .TextAlignH = 0
        End With
        itaku = wkCell
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        wkCell = wkCell.CellCopy(itaku, pdList, 2, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = fArray(3)
            .TextAlignH = 0
        End With
        itaku = wkCell
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        wkCell = wkCell.CellCopy(itaku, pdList, 2, 1)
        With wkCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = fArray(4)
            .TextAlignH = 0
        End With
        ' After the fourth text line and its rule the body ends. The remaining call reuses Left0,
        ' Left1, width0 and HanniColor, passes 1950 as a fixed value and appends to the same
        ' pdList.
        itaku = wkCell
        wkCell = wkCell.CellCopy(itaku, pdList, 0, 1)
        With wkCell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With


        '主治医
        PrintParts主治医(pdList, printWidth, Left0, Left1, 1950, width0, HanniColor)

    End Sub


End Class
