' Builds the print layout for the service-use application section and the attending-physician
' section as a flat list of c印刷_Cell objects appended to the caller's pdList. printSyurui13 and
' printSyurui14 lay out the same application block starting at top 1100: start date, preferred
' weekdays, preferred times and frequency, then up to four lines of the 備考 text. Both then call
' PrintParts主治医 with a fixed top of 1750. Most cells are made with CellCopy from a row's label
' cell (w_Cell_First), so where a row lands depends on which cell it was copied from, and
' reordering the copies moves the rows. Each text row is followed by a zero-height line cell that
' underlines it out to the right edge.
Option Strict Off
Option Explicit On
Imports FCLib
Partial Public Class cデータ_サービス計画_サービス利用申込み
    Inherits cデータ_基本

    ''' <summary>
    ''' Fills pdList in drawing order. printWidth is the right edge every underline reaches, and
    ''' w_width2 makes the gray heading band span from ItemLineIndex1 to that edge; for example,
    ''' printWidth 1500 gives a band 1470 wide starting at 30.
    ''' </summary>
    Private Sub printSyurui13(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer)
        Dim buf As String
        Dim w_color As Color = Color.FromArgb(212, 212, 212)
        Dim w_Height As Integer = 170
        Dim w_offset_head As Integer = 50
        Dim ItemLineIndex1 As Integer = 30
        Dim ItemLineIndex2 As Integer = 90
        Dim P2B_L2 As Integer = 280
        Dim P2B_L3 As Integer = 410
        Dim w_width2 As Integer = printWidth - ItemLineIndex1
        Dim P3A_TOP As Integer = 1100
        Dim w_Cell As c印刷_Cell ' コピーもと
        Dim w_Cell_First As c印刷_Cell

        Dim SentenceD(0) As String

        ' Gray header band for the section, 30 high at top 1100.
        w_Cell = New c印刷_Cell : pdList.Add(w_Cell)
        With w_Cell     ' セル確保
            .NoFrame = True
            .BackColor = w_color
            .left = ItemLineIndex1
            .top = P3A_TOP
            .height = 30
            .width = w_width2
        End With
        ' Added after the band with the same top and height, starting 60 further right. Its
        ' near-white back color covers that stretch of the band, so the heading text sits on a
        ' light tab.
        w_Cell = New c印刷_Cell : pdList.Add(w_Cell)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【利用申込内容】"
            .left = ItemLineIndex2
            .top = P3A_TOP
            .height = 30
            .width = 300
        End With

        w_Cell = New c印刷_Cell : pdList.Add(w_Cell)

        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望利用開始日："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            ' The first content row sits 70 below the section top, at 1170, and is 50 high.
            .left = ItemLineIndex2 : .top = P3A_TOP + 70 : .height = 50 : .width = 320
        End With
        ' w_Cell_First keeps the row's label cell so that the underline and the next row below can
        ' be copied from it after the value cells have moved w_Cell to the right.
        w_Cell_First = w_Cell
        ' Copied to the right of the label. Only font, text, alignment and width are set here, so
        ' everything else is whatever CellCopy carries over from the label.
        w_Cell = w_Cell.CellCopy(w_Cell, pdList, en.印刷セル_コピー方向.右横, 1)
        With w_Cell
            '        idx            4.	利用開始日
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            buf = ""
            ' A null start date leaves the cell blank. Otherwise the date is written in Japanese
            ' era year-month-day form followed by " から".
            If mAdo.isNullDate(利用開始日) = False Then buf = fc.d日付関係.和暦YMD(利用開始日, False) & " から"
            .Text1 = buf
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 450
        End With
        Dim str1 As String
        Dim str2 As String
        Dim str3 As String
        Dim str4 As String

        ' The third cell on the same row is copied to the right of the start-date cell and holds
        ' the preferred weekdays.
        w_Cell = w_Cell.CellCopy(w_Cell, pdList, en.印刷セル_コピー方向.右横, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' A blank weekday choice becomes three full-width spaces so the remaining choices keep
            ' their positions. Blank means an empty string, or Nothing, which VB compares equal to
            ' "".
            If 種類13_14_16_第１希望曜日 = "" Then
                str1 = "　　　"
            Else
                str1 = Me.種類13_14_16_第１希望曜日
            End If

            If 種類13_14_16_第２希望曜日 = "" Then
                str2 = "　　　"
            Else
                str2 = Me.種類13_14_16_第２希望曜日
            End If
            If 種類13_14_16_第３希望曜日 = "" Then
                str3 = "　　　"
            Else
                str3 = Me.種類13_14_16_第３希望曜日
            End If

            .Text1 = "希望曜日：　" & str1 & "  " & str2 & "  " & str3
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .height = 50
        End With
        ' Underline for the row: a copy is made at the label's own position, then moved to the
        ' label's bottom (1170 + 50 = 1220) with zero height. It is stretched from the label's
        ' left edge to printWidth and drawn as a line with frame weight 4.
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        ' Copied downward from the label, but top is then fixed at P3A_TOP + 150 = 1250, so this
        ' row's position does not depend on where CellCopy placed it.
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望時間："
            .top = P3A_TOP + 150
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 320
            .height = 50
        End With
        w_Cell_First = w_Cell
        w_Cell = w_Cell.CellCopy(w_Cell, pdList, en.印刷セル_コピー方向.右横, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11

            If mAdo.isNullDate(種類13_14_16_希望時間から) Then
                str1 = "     "
            Else
                str1 = fc.d日付関係.時間HM(種類13_14_16_希望時間から, False) & "　～"
            End If
            If mAdo.isNullDate(種類13_14_16_希望時間まで) Then
                str2 = "     "
            Else
                str2 = fc.d日付関係.時間HM(種類13_14_16_希望時間まで, False) & ""
            End If

            ' Trim makes a whitespace-only count blank too. A blank count shows as "  回", while a
            ' filled count is printed as stored with no 回 added; for example, 週 "2" with a blank 月
            ' gives "【週 2 または 月   回】".
            If Trim(種類13_14_16_希望利用日_週) = "" Then
                str3 = "  回"
            Else
                str3 = 種類13_14_16_希望利用日_週
            End If

            If Trim(種類13_14_16_希望利用日_月) = "" Then
                str4 = "  回"
            Else
                str4 = 種類13_14_16_希望利用日_月
            End If

            .Text1 = str1 & "  " & str2 & "　　　　【週 " & str3 & " または 月 " & str4 & "】"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .height = 50
        End With

        ' Underline for the time row, built the same way from the 希望時間 label.
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        ' Unlike the time row, this label's top is relative: 50 is added to wherever the downward
        ' copy placed it. Left, height 40 and width 200 are reset.
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "依頼内容："
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .left = ItemLineIndex2 : .height = 40 : .width = 200
            .top += 50
        End With

        Const gHeight As Integer = 34
        ' MakeSentence splits 備考 into lines using gHeight 34 and vbCrLf. Only elements 1 to 4 are
        ' printed.
        SentenceD = MakeSentence(備考, gHeight, vbCrLf, False)
        ' Resizing to upper bound 4 keeps the existing entries, drops any lines beyond element 4
        ' and leaves missing ones as Nothing. The four reads below therefore never go out of
        ' range, and the remark block is at most four rows.
        ReDim Preserve SentenceD(4)

        ' 備考内容(1)
        w_Cell = w_Cell.CellCopy(w_Cell, pdList, en.印刷セル_コピー方向.右横, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = SentenceD(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        ' From here each remark line becomes the row anchor: its underline starts at the remark
        ' cell's left edge rather than the label's, and the next remark line is copied below it.
        w_Cell_First = w_Cell
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = SentenceD(2)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        w_Cell_First = w_Cell

        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = SentenceD(3)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        w_Cell_First = w_Cell
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        ' Fourth and last remark line. Anything MakeSentence returned past element 4 was dropped
        ' by the ReDim above.
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = SentenceD(4)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        w_Cell_First = w_Cell

        ' Closing underline under the fourth remark line.
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        ' The physician section is placed at a fixed top of 1750 and gets the same left columns,
        ' band width and gray color. Its position does not shift with the remark text, which the
        ' ReDim keeps to four rows.
        PrintParts主治医(pdList, printWidth, ItemLineIndex1, ItemLineIndex2, 1750, w_width2, w_color)

    End Sub
    ''' <summary>
    ''' Appends the physician heading band and four labeled rows (facility, doctor name, address,
    ''' telephone), each underlined to printWidth. P3A_TOP is the band's top, l1 and w1 give the
    ''' band's left and width, and l2 is the left of the heading and labels.
    ''' </summary>
    Private Sub PrintParts主治医(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, l1 As Integer, l2 As Integer,
        P3A_TOP As Integer, w1 As Integer, grayColor As Color)
        Dim w_Cell As c印刷_Cell ' コピーもと
        Dim w_Cell_First As c印刷_Cell
        Dim buf As String
        w_Cell = New c印刷_Cell : pdList.Add(w_Cell)
        With w_Cell     ' セル確保
            .NoFrame = True
            .BackColor = grayColor
            .left = l1
            .top = P3A_TOP
            .height = 30
            .width = w1
        End With

        ' Near-white heading tab drawn over the start of the gray band at the same top and height,
        ' as in the application section.
        w_Cell = New c印刷_Cell : pdList.Add(w_Cell)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【主治医】"
            .left = l2
            .top = P3A_TOP
            .height = 30
            .width = 200
        End With

        ' The first row sits at the band top + 70, matching the application section's first row.
        w_Cell = New c印刷_Cell : pdList.Add(w_Cell)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "主治医施設："
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = l2 : .top = P3A_TOP + 70 : .height = 50 : .width = 320
        End With
        w_Cell_First = w_Cell
        w_Cell = w_Cell.CellCopy(w_Cell, pdList, en.印刷セル_コピー方向.右横, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' The facility name is printed as stored. The name, address and phone below go through
            ' ConvertSecretString with the personal-information print suppression option.
            .Text1 = 主治医施設
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 450
        End With
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        ' Each row after the first is copied downward from the previous label and pushed 20
        ' further down, so its top is relative to the row above.
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)

        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "主治医師名："
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .top += 20
            .NoFrame = True
        End With
        w_Cell_First = w_Cell
        w_Cell = w_Cell.CellCopy(w_Cell, pdList, en.印刷セル_コピー方向.右横, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' The doctor's name passes through ConvertSecretString with the suppression setting
            ' for plans and assessments before it is printed.
            .Text1 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 主治医師名, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 450
        End With
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "主治医住所："
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .top += 20
            .NoFrame = True
        End With

        w_Cell_First = w_Cell

        ' The "〒 " prefix is added only when 主治医住所 does not already contain 〒. Only that field is
        ' checked, not the postal code field.
        buf = IIf(InStr(Me.主治医住所, "〒") > 0, "", "〒 ")
        ' The postal code, a space, then prefecture, city and street are joined and passed through
        ' ConvertSecretString as one string. The prefix from the line above stays outside that
        ' call, so it prints either way.
        buf = buf & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.主治医_郵便番号 & " " & Me.主治医_都道府県 & Me.主治医_市区町村 & Me.主治医住所, 0)

        w_Cell = w_Cell.CellCopy(w_Cell, pdList, en.印刷セル_コピー方向.右横, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = buf
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 450
        End With
        ' Underline anchored on the 主治医住所 label.
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "主治医TEL："
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .top += 20
            .NoFrame = True
        End With
        w_Cell_First = w_Cell
        w_Cell = w_Cell.CellCopy(w_Cell, pdList, en.印刷セル_コピー方向.右横, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' The phone number also passes through ConvertSecretString under the same option.
            .Text1 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.主治医TEL, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 450
        End With
        ' Final underline for the telephone row; nothing further is placed below it here.
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

    End Sub
    ''' <summary>
    ''' Builds exactly the same cell sequence as printSyurui13, including the call to PrintParts主治医
    ''' at top 1750. A layout change made in one must be repeated in the other to keep the two
    ''' prints alike.
    ''' </summary>
    Private Sub printSyurui14(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer)
        Dim buf As String
        Dim w_color As Color = Color.FromArgb(212, 212, 212)
        Dim w_Height As Integer = 170
        Dim w_offset_head As Integer = 50
        Dim ItemLineIndex1 As Integer = 30
        Dim ItemLineIndex2 As Integer = 90
        Dim P2B_L2 As Integer = 280
        Dim P2B_L3 As Integer = 410
        Dim w_width2 As Integer = printWidth - ItemLineIndex1
        Dim P3A_TOP As Integer = 1100
        Dim w_Cell As c印刷_Cell ' コピーもと
        Dim w_Cell_First As c印刷_Cell

        Dim SentenceD(0) As String

        w_Cell = New c印刷_Cell : pdList.Add(w_Cell)
        With w_Cell     ' セル確保
            .NoFrame = True
            .BackColor = w_color
            .left = ItemLineIndex1
            .top = P3A_TOP
            .height = 30
            .width = w_width2
        End With
        w_Cell = New c印刷_Cell : pdList.Add(w_Cell)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【利用申込内容】"
            .left = ItemLineIndex2
            .top = P3A_TOP
            .height = 30
            .width = 300
        End With

        w_Cell = New c印刷_Cell : pdList.Add(w_Cell)

        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望利用開始日："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = ItemLineIndex2 : .top = P3A_TOP + 70 : .height = 50 : .width = 320
        End With
        w_Cell_First = w_Cell
        w_Cell = w_Cell.CellCopy(w_Cell, pdList, en.印刷セル_コピー方向.右横, 1)
        With w_Cell
            '        idx            4.	利用開始日
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            buf = ""
            If mAdo.isNullDate(利用開始日) = False Then buf = fc.d日付関係.和暦YMD(利用開始日, False) & " から"
            .Text1 = buf
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 450
        End With
        Dim str1 As String
        Dim str2 As String
        Dim str3 As String
        Dim str4 As String

        w_Cell = w_Cell.CellCopy(w_Cell, pdList, en.印刷セル_コピー方向.右横, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' As in printSyurui13, a blank weekday choice is replaced by three full-width spaces
            ' so the later choices stay aligned.
            If 種類13_14_16_第１希望曜日 = "" Then
                str1 = "　　　"
            Else
                str1 = Me.種類13_14_16_第１希望曜日
            End If

            If 種類13_14_16_第２希望曜日 = "" Then
                str2 = "　　　"
            Else
                str2 = Me.種類13_14_16_第２希望曜日
            End If
            If 種類13_14_16_第３希望曜日 = "" Then
                str3 = "　　　"
            Else
                str3 = Me.種類13_14_16_第３希望曜日
            End If

            .Text1 = "希望曜日：　" & str1 & "  " & str2 & "  " & str3
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .height = 50
        End With
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望時間："
            ' Fixed at 1250 regardless of where the downward copy landed.
            .top = P3A_TOP + 150
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 320
            .height = 50
        End With
        w_Cell_First = w_Cell
        w_Cell = w_Cell.CellCopy(w_Cell, pdList, en.印刷セル_コピー方向.右横, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11

            If mAdo.isNullDate(種類13_14_16_希望時間から) Then
                str1 = "     "
            Else
                str1 = fc.d日付関係.時間HM(種類13_14_16_希望時間から, False) & "　～"
            End If
            If mAdo.isNullDate(種類13_14_16_希望時間まで) Then
                str2 = "     "
            Else
                str2 = fc.d日付関係.時間HM(種類13_14_16_希望時間まで, False) & ""
            End If

            If Trim(種類13_14_16_希望利用日_週) = "" Then
                str3 = "  回"
            Else
                str3 = 種類13_14_16_希望利用日_週
            End If

            If Trim(種類13_14_16_希望利用日_月) = "" Then
                str4 = "  回"
            Else
                str4 = 種類13_14_16_希望利用日_月
            End If

            .Text1 = str1 & "  " & str2 & "　　　　【週 " & str3 & " または 月 " & str4 & "】"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .height = 50
        End With

        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "依頼内容："
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .left = ItemLineIndex2 : .height = 40 : .width = 200
            .top += 50
        End With

        Const gHeight As Integer = 34
        SentenceD = MakeSentence(備考, gHeight, vbCrLf, False)
        ' Same four-line limit: entries past element 4 are dropped and missing ones become
        ' Nothing, so SentenceD(1) to SentenceD(4) are always readable.
        ReDim Preserve SentenceD(4)

        ' 備考内容(1)
        w_Cell = w_Cell.CellCopy(w_Cell, pdList, en.印刷セル_コピー方向.右横, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = SentenceD(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        w_Cell_First = w_Cell
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = SentenceD(2)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        w_Cell_First = w_Cell

        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = SentenceD(3)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        w_Cell_First = w_Cell
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.下へ, 1)
        With w_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = SentenceD(4)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        w_Cell_First = w_Cell

        w_Cell = w_Cell.CellCopy(w_Cell_First, pdList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With
        ' Same fixed physician-section position as in printSyurui13.
        PrintParts主治医(pdList, printWidth, ItemLineIndex1, ItemLineIndex2, 1750, w_width2, w_color)

    End Sub
End Class
