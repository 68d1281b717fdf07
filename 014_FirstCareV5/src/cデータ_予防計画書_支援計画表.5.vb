' Lays out print cells for the A3 support plan table. One routine places a row of text columns at
' the running top position and moves that position down past the row. The other draws a row of
' thirteen bordered frames from the left edge down to the tallest recorded bottom. Both append
' c印刷_Cell objects to the shared pdList, mostly by copying the previous cell sideways or downward.
Partial Public Class cデータ_予防計画書_支援計画表
    Inherits cデータ_基本

    Private Sub Print_A3_目標とポイント(ByVal printType As Integer, ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, _
                                                  ByVal StrList As List(Of m印刷処理.c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer, ByVal iLeft As Integer, ByVal iWidth() As Integer, Optional ByVal Is目標枠なし As Boolean = False)

        Dim lineheight As Integer = 0
        Dim i As Integer, j As Integer
        '印刷テキスト
        Dim strText() As String
        Dim prevRectTop As Integer
        Dim mCell As c印刷_Cell
        Dim 印字セル As c印刷_Cell
        Dim FontHeight As Integer

        prevRectTop = RefTop 'スタート位置保持
        ' The line pitch and the font size switch together on the same setting: 35 goes with size
        ' 9, and 25 goes with size 6.
        If FCLib.PropIni.計画書_予防_支援計画フォント大 Then
            FontHeight = 35
        Else
            FontHeight = 25
        End If
        'A3用 目標
        mCell = New c印刷_Cell
        For j = 0 To StrList.Count - 1
            strText = StrList(j).本文
            ' Pads to two elements so strText(1) can always be read; element 0 is never printed,
            ' and text starts at index 1.
            If strText.Length <= 1 Then
                ReDim Preserve strText(1)
            End If

            If j = 0 Then
                pdList.Add(mCell)
                With mCell
                    .FontName = "ＭＳ ゴシック"
                    If FCLib.PropIni.計画書_予防_支援計画フォント大 Then
                        .Fontsize = 9
                    Else
                        .Fontsize = 6
                    End If
                    .FontBold = False
                    .Text1 = ""
                    .NoFrame = Is目標枠なし
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.均等
                    .top = RefTop
                    .left = iLeft
                    ' Only the first column sets the row height, and later columns inherit it
                    ' through CellCopy. With 4 lines at pitch 25 the height is 3*25+10 = 85, and
                    ' RefTop moves down by 85.
                    .height = ((strText.Length - 1) * FontHeight) + 10
                    .width = iWidth(j)
                End With
                RefTop = mCell.top + mCell.height
            Else
                mCell = mCell.CellCopy(mCell, pdList, FCLib.en.印刷セル_コピー方向.横複数, 1)
                mCell.width = iWidth(j)
            End If
            'ナンバーを印字
            印字セル = mCell.CellCopy(mCell, pdList, FCLib.en.印刷セル_コピー方向.下複数, 1)
            With 印字セル
                .FontBold = False
                .NoFrame = True
                .Text1 = strText(1)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.均等
                .top = .top + 10
                .left = .left + 1
                .height = FontHeight
            End With
            For i = 2 To strText.Length - 1
                印字セル = 印字セル.CellCopy(印字セル, pdList, FCLib.en.印刷セル_コピー方向.下単一, 1)
                印字セル.Text1 = strText(i)
            Next

        Next

    End Sub

    Private Sub printA3_枠印刷(ByRef pdList As List(Of c印刷_Cell), ByVal iwakuheights As List(Of Integer), ByVal RefTop As Integer)
        Dim lineheight As Integer = 0
        ' The largest height is used as an absolute bottom coordinate, because the frame height
        ' below is that value minus RefTop.
        For Each lh In iwakuheights
            If lh > lineheight Then
                lineheight = lh
            End If
        Next

        Dim rect As New c印刷_Cell
        Dim x As Integer = 0
        ' The thirteen frame widths come in fixed column order. The first frame starts at left 0,
        ' and each later one is a sideways copy given its own width.
        For Each iwaku In New Integer() {AsesuWidthDbl, IyokuWidthDbl, RyouikiWidthDbl, kadaiWidthDbl, MokuhyoWidthDbl, IkouDblWid, MokuhyouDblWid, PointDblWid, InformalDblWid, SeiviceDblWid, SyubetuDblWid, JigyosyoDblWid, KikanDblWid}
            If x = 0 Then
                pdList.Add(rect)
                With rect
                    .NoFrame = False
                    .top = RefTop
                    .left = 0
                    .height = lineheight - .top
                    .width = iwaku
                End With
            Else
                rect = rect.CellCopy(rect, pdList, FCLib.en.印刷セル_コピー方向.横複数, 1)
                With rect
                    .width = iwaku
                End With

            End If
            x += 1
        Next
    End Sub

End Class
