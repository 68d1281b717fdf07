' Adds print cells to the shared pdList for form one: an A4 paper note in the page-one footer,
' then a bold full-page frame, a station-code label and the underlined code for page two.
Imports FCLib

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本


    Private Sub Print様式第一_P1_Footer(i医療請求データリスト As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))
        Dim c As New c印刷_Cell(pdList)
        With c
            ' The top is the portrait page height plus 120, so the note lies below the frame's
            ' height.
            .top = mA4_たて_height + 120
            .left = mA4_左端_left + 60
            .width = 900
            .height = 40
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = "備考　この用紙は、日本工業規格A列4番とすること。"
        End With
    End Sub

    Private Sub Print様式第一_P2_Header(i医療請求データリスト As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))
        Dim dt As New c印刷_Cell
        Dim dc As New c印刷_Cell(pdList)
        With dc
            .top = mA4_上端_top
            .left = mA4_左端_left
            .width = mA4_たて_width
            .height = mA4_たて_height
            .NoFrame = False
            .FrameBold = 8
        End With
        ' Each page-two text cell starts as a copy of the previous cell, then has its own
        ' position, size and text set.
        dt = dc.CellCopy(pdList, en.印刷セル_コピー方向.D)
        With dt
            .top = mA4_上端_top + 50
            .left = mA4_左端_left + 1000
            .height = 40
            .width = 360
            .NoFrame = True
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.MiddleLeft
            .Text1 = "ステーションコード"
        End With
        ' Copied rightward from the label, so the value sits beside it.
        dt = dt.CellCopy(pdList, en.印刷セル_コピー方向.R)
        With dt
            .width = 500
            .height = 30
            .TextAlignH = en.印刷セル_テキスト印刷位置.MiddleCenter
            .FontSet(10, "ＭＳ ゴシック", False, False)
            ' For example, prefecture 13 and station code 1234567 print as "13 - 1234567".
            .Text1 = i医療請求データリスト.都道府県番号 & " - " & i医療請求データリスト.訪問看護ステーションコード
            .WithUnderLine = 4
        End With
    End Sub

End Class
