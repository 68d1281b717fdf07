' Builds the printed "usage application details" block of the service-use application form as a
' list of positioned print cells. Each row is a label or value cell followed by a zero-height line
' cell placed at that cell's bottom edge, which draws an underline. Rows hang off the running
' reference cell w_C印刷_TopCell, so the order of the CellCopy calls decides the layout. The rows
' are the requested start date, up to three preferred weekday and time pairs, and the contact
' notes (備考) wrapped onto four lines.
Partial Public Class cデータ_サービス計画_サービス利用申込み
    Inherits cデータ_基本

#Region "プロパティー"
#End Region


#Region "印刷処理"
    ''' <summary>
    ''' Appends cells to pdList in drawing order and returns nothing. printWidth is the right edge
    ''' that the background band and every underline stretch to.
    ''' </summary>
    Private Sub printSyurui12(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer)
        Dim sBuff(0) As String, w_C印刷_Cell As c印刷_Cell


        Dim xc_BackColor As Color = Color.FromArgb(212, 212, 212)
        Dim xiCol1Width As Integer = 170
        Dim xiMarginLeft As Integer = 50
        Dim xiColLeft As Integer = 30
        Dim xiColLeft1 As Integer = 90
        Dim xiColLeft2 As Integer = 280
        Dim xiColLeft3 As Integer = 410
        ' The band starts at xiColLeft, so it ends at printWidth. For example, printWidth 1900
        ' gives a width of 1870.
        Dim xiCol2Width As Integer = printWidth - xiColLeft
        Dim xiRow1Top As Integer = 1100
        Dim w_C印刷_TopCell As c印刷_Cell
        Dim xs開始日表示 As String
        Dim xs時間表示 As String
        Dim xs曜日表示 As String

        '----- 利用申込み情報
        w_C印刷_Cell = New c印刷_Cell
        ' Added before the heading cell so that the near-white heading box at left 90 is listed
        ' after, and sits over, this grey band.
        pdList.Add(w_C印刷_Cell)
        With w_C印刷_Cell
            .NoFrame = True
            .BackColor = xc_BackColor
            .left = xiColLeft
            .top = xiRow1Top
            .height = 30
            .width = xiCol2Width
        End With

        w_C印刷_Cell = New c印刷_Cell
        pdList.Add(w_C印刷_Cell)
        With w_C印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【利用申込内容】"
            .left = xiColLeft1
            .top = xiRow1Top
            .height = 30
            .width = 300
        End With

        ' Row top 1170 is 70 below the heading. The preferences row is fixed at 1250 further down.
        w_C印刷_Cell = New c印刷_Cell
        pdList.Add(w_C印刷_Cell)
        With w_C印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望利用開始日："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .NoFrame = True
            .left = xiColLeft1
            .top = xiRow1Top + 70
            .height = 50
            .width = 320
        End With
        ' Keeps the label cell as the anchor so the underline and the next row are placed from it
        ' rather than from the date value cell.
        w_C印刷_TopCell = w_C印刷_Cell

        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With w_C印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            xs開始日表示 = ""
            ' A null start date leaves the value cell blank. Otherwise it shows the era-style date
            ' followed by " から".
            If Not FCLib.mAdo.isNullDate(Me.利用開始日) Then xs開始日表示 = FCLib.fc.d日付関係.和暦YMD(Me.利用開始日, False) & " から"
            .Text1 = xs開始日表示
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め

            .width = 130
        End With

        ' Underline pattern: a copy at the anchor's position, moved down by the anchor's height
        ' and set to height 0 with AttrLine. Width printWidth minus left runs it to the right
        ' edge. For a label at left 90 and printWidth 1900, that is 1810.
        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w_C印刷_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w_C印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望曜日・時間："
            ' The top is set explicitly here instead of being taken from the copy.
            .top = xiRow1Top + 150
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .height = 50
        End With
        ' From here the anchor moves to the value column. The second and third preferences are
        ' copied down from the first preference's value cell, not from this label.
        w_C印刷_TopCell = w_C印刷_Cell

        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With w_C印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11

            ' Blank weekdays and null times print as runs of spaces, so the 第１希望 text keeps a
            ' similar width and layout when empty.
            If Me.種類12_第１希望曜日 = "" Then
                xs曜日表示 = "　　　"
            Else
                xs曜日表示 = Me.種類12_第１希望曜日
            End If

            If FCLib.mAdo.isNullDate(Me.種類12_第１希望時間) Then
                xs時間表示 = "     "
            Else
                xs時間表示 = FCLib.fc.d日付関係.時間HM(Me.種類12_第１希望時間, False) & "　から"
            End If
            .Text1 = "第１希望：　" & xs曜日表示 & "  " & xs時間表示

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .height = 50
        End With
        ' The anchor is now the first preference cell, so its underline starts at that cell's left
        ' edge instead of at the label column.
        w_C印刷_TopCell = w_C印刷_Cell


        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w_C印刷_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' Copied down from the first preference cell, so this row lines up under it in the value
        ' column.
        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w_C印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            If Me.種類12_第２希望曜日 = "" Then
                xs曜日表示 = "　　　"
            Else
                xs曜日表示 = Me.種類12_第２希望曜日
            End If

            If FCLib.mAdo.isNullDate(Me.種類12_第２希望時間) Then
                xs時間表示 = "     "
            Else
                xs時間表示 = FCLib.fc.d日付関係.時間HM(Me.種類12_第２希望時間, False) & "　から"
            End If
            .Text1 = "第２希望：　" & xs曜日表示 & "  " & xs時間表示
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .height = 50
        End With
        w_C印刷_TopCell = w_C印刷_Cell

        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w_C印刷_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w_C印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            If Me.種類12_第３希望曜日 = "" Then
                xs曜日表示 = "　　　"
            Else
                xs曜日表示 = Me.種類12_第３希望曜日
            End If

            If FCLib.mAdo.isNullDate(Me.種類12_第３希望時間) Then
                xs時間表示 = "     "
            Else
                xs時間表示 = FCLib.fc.d日付関係.時間HM(Me.種類12_第３希望時間, False) & "　から"
            End If
            .Text1 = "第３希望：　" & xs曜日表示 & "  " & xs時間表示
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .height = 50
        End With
        w_C印刷_TopCell = w_C印刷_Cell


        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w_C印刷_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' Copied down from the third preference cell, then pulled back to the label column at
        ' xiColLeft1.
        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w_C印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "連絡事項："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .left = xiColLeft1
            .height = 40
            .width = 200
            ' Adds a further 50 to the copied top, leaving extra space before the notes.
            .top = .top + 50
        End With

        ' Wraps the notes at a width of 34 using vbCrLf as the separator.
        sBuff = m印刷処理.MakeSentence(Me.備考, 34, vbCrLf, False)
        ' Forces the array to indices 0 through 4 so sBuff(1) to sBuff(4) exist even for short or
        ' empty notes. Lines past index 4 are dropped, and index 0 is never printed.
        ReDim Preserve sBuff(4)

        ' The first notes line sits to the right of the 連絡事項 label and becomes the anchor for the
        ' stack of lines below it.
        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With w_C印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = sBuff(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
        End With
        w_C印刷_TopCell = w_C印刷_Cell

        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w_C印刷_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        ' Each later notes line is copied down from the previous line and then underlined, giving
        ' four ruled lines whether or not they hold text.
        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w_C印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = sBuff(2)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
        End With
        w_C印刷_TopCell = w_C印刷_Cell

        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w_C印刷_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w_C印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = sBuff(3)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
        End With
        w_C印刷_TopCell = w_C印刷_Cell

        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w_C印刷_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With w_C印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = sBuff(4)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
        End With
        w_C印刷_TopCell = w_C印刷_Cell

        ' The closing underline for the fourth notes line. It is the last cell added, so nothing
        ' further depends on the anchor.
        w_C印刷_Cell = w_C印刷_Cell.CellCopy(w_C印刷_TopCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w_C印刷_Cell
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = .top + .height
            .height = 0
        End With

    End Sub
#End Region
End Class
