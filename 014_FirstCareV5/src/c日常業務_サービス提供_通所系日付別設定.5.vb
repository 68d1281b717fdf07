' Builds the vitals block of a printed page as print cells appended to a shared list. It prints a
' title row with a note and a gray band, then the latest temperature, blood pressure, pulse, SpO2
' and weight, then a 臨時測定 section listing up to three earlier readings per vital. Each cell is
' placed by copying a neighbour right or down with CellCopy and then adjusting its size and text,
' so later cells depend on anchor cells kept along the way. Display flags on mCashManager.m初期値情報
' decide, per vital, whether the value or "(計測なし)" is printed and whether its earlier readings are
' listed. The function returns the bottom y coordinate of what it drew.
Option Explicit On
Imports FCLib
Partial Public Class c日常業務_サービス提供_通所系日付別設定
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Lays out the vitals block from (i印刷_Left, i印刷_Top), with i印刷_Width as the right edge for the
    ''' band and the SpO2 note, and adds every cell to pdList. Returns the bottom coordinate of the
    ''' block.
    ''' </summary>
    Private Function f_printブロック_バイタル(ByVal pdList As List(Of c印刷_Cell), ByVal i利用者データ As c通所系日付別設定DataSet, ByVal i印刷_Left As Integer, ByVal i印刷_Top As Integer, ByVal i印刷_Width As Integer, grayColor As Color) As Integer

        Dim pd As c印刷_Cell
        ' Starts at the top and is overwritten at the end by one of the two branches that end the
        ' 臨時測定 section.
        Dim i印刷_Bottom As Integer = i印刷_Top

        ' Font size for the value cells. The "(計測なし)" placeholder uses _fntSize - 3, which is 7
        ' with the current value.
        Dim _fntSize As Integer = 10
        '表題
        pd = New c印刷_Cell(pdList, False, i印刷_Left, i印刷_Top, 40, 50, System.Drawing.Color.White)
        With pd
            .NoFrame = True
            .FontColor = grayColor
            .Text1 = "■"
        End With

        ' Copying to the right chains each cell after the previous one, so the marker, title and
        ' note sit side by side.
        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .width = 150
            .FontColor = Color.Black
            .Text1 = "バイタル"
        End With

        ' Kept as an anchor: the temperature row and the 臨時測定 heading are copied down from it, and
        ' the blood pressure title is copied right from it before being moved.
        Dim pdTitle As c印刷_Cell = pd
        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .FontSet(7, "ＭＳ ゴシック", False, False)
            .width = 350
            .Text1 = "※各項目の最終測定値です。"
        End With

        ' Draws a gray band 8 high from the right end of the note to 20 short of i印刷_Width. Its
        ' top is the row top plus half the cell height minus 4, which centres the band vertically
        ' on the title row.
        pd.Create帯Cell(pdList, pd.left + pd.width, i印刷_Top + CInt(pd.height / 2 - 4), i印刷_Width - pd.left - pd.width - 20, 8, grayColor)

        Dim pd1 As c印刷_Cell
        '体温
        pd1 = pdTitle.CellCopy(pdList, en.印刷セル_コピー方向.下)

#Region " 体温 "
        pd = pd1
        With pd
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .height = 70
            .width = 120
            .Text1 = "体温："
            .TextAlignV = CType(4, en.印刷セル_テキスト印刷位置)
        End With

        ' Anchor for the pulse row, which is copied down from it and so inherits its 70 height and
        ' 120 width.
        Dim pd体温タイトル As c印刷_Cell = pd

        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .FontSet(_fntSize, "ＭＳ ゴシック", True, False)
            .width = 160
            ' When the temperature flag is off, the value is replaced by a smaller "(計測なし)". The
            ' same flag also empties the temperature list used later for 臨時測定.
            If mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_体温 Then
                .Text1 = StrConv(i利用者データ.バイタル記録_体温, VbStrConv.Wide)
            Else
                .FontSet(_fntSize - 3, "ＭＳ ゴシック", False, False)
                .Text1 = "(計測なし)"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With

        ' Underlines the value cell along its bottom edge across its full width.
        pd.CellCreate直線(pdList, pd.left, pd.top + pd.height, pd.width, 4, en.印刷セル_線色.黒)

        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .width = 100
            .Text1 = " ℃"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = CType(4, en.印刷セル_テキスト印刷位置)
        End With

        ' Anchor whose right edge sets where the blood pressure title starts.
        Dim pd体温単位 As c印刷_Cell = pd
#End Region

#Region " 血圧 "
        '血圧
        Dim pd血圧タイトル As c印刷_Cell
        ' Copies the title cell for its style only; left, top and height are then overridden so
        ' blood pressure sits on the same row as temperature, just right of the ℃ unit.
        pd1 = pdTitle.CellCopy(pdList, en.印刷セル_コピー方向.右)
        pd = pd1
        With pd
            .left = pd体温単位.left + pd体温単位.width
            .top = pd体温単位.top
            .height = pd体温タイトル.height
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .width = 120
            .Text1 = "血圧："
            .TextAlignV = CType(4, en.印刷セル_テキスト印刷位置)
        End With
        ' Anchor for the SpO2 row, which is copied down from this title.
        pd血圧タイトル = pd1

        ' The stored value holds the high and low readings separated by vbCr. ReDim Preserve fixes
        ' the array at two elements, so index 1 exists even with no separator, and any parts past
        ' the second are dropped.
        Dim s血圧() As String = Split(i利用者データ.バイタル記録_血圧, vbCr)
        ReDim Preserve s血圧(1)

        pd = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .NoFrame = True
            .FontSet(_fntSize, "ＭＳ ゴシック", True, False)
            .width = 160
            If mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_血圧 Then
                .Text1 = StrConv(s血圧(0), VbStrConv.Wide)
            Else
                .FontSet(_fntSize - 3, "ＭＳ ゴシック", False, False)
                .Text1 = "(計測なし)"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With

        ' Kept so the low-value cell after the "／" separator can take the same width.
        Dim pd血圧記録ボックス_上 As c印刷_Cell = pd

        pd.CellCreate直線(pdList, pd.left, pd.top + pd.height, pd.width, 4, en.印刷セル_線色.黒)

        pd = pd血圧記録ボックス_上.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .width = 60
            .Text1 = "／ "
        End With

        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .NoFrame = True
            .FontSet(_fntSize, "ＭＳ ゴシック", True, False)
            .width = pd血圧記録ボックス_上.width
            If mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_血圧 Then
                .Text1 = StrConv(s血圧(1), VbStrConv.Wide)
            Else
                .FontSet(_fntSize - 3, "ＭＳ ゴシック", False, False)
                .Text1 = "(計測なし)"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With

        pd.CellCreate直線(pdList, pd.left, pd.top + pd.height, pd.width, 4, en.印刷セル_線色.黒)

        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .width = 100
            .Text1 = " mmHg"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = CType(4, en.印刷セル_テキスト印刷位置)
        End With

        '脈拍
        pd1 = pd体温タイトル.CellCopy(pdList, en.印刷セル_コピー方向.下)
        ' Pulse sits below the temperature title and reuses its size, so only the font and text
        ' change.
        pd = pd1
        With pd
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = "脈拍："
        End With

        pd = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .NoFrame = True
            .FontSet(_fntSize, "ＭＳ ゴシック", True, False)
            .width = 120
            If mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_脈拍 Then
                .Text1 = StrConv(i利用者データ.バイタル記録_脈拍, VbStrConv.Wide)
            Else
                .FontSet(_fntSize - 3, "ＭＳ ゴシック", False, False)
                .Text1 = "(計測なし)"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With

        pd.CellCreate直線(pdList, pd.left, pd.top + pd.height, pd.width, 4, en.印刷セル_線色.黒)

        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .width = 100
            .Text1 = "回/分"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = CType(4, en.印刷セル_テキスト印刷位置)
        End With

        'SpO2
        pd1 = pd血圧タイトル.CellCopy(pdList, en.印刷セル_コピー方向.下)
        ' SpO2 sits below the blood pressure title, in the right-hand column.
        pd = pd1
        With pd
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = "SpO2："
        End With

        Dim pdSpO2タイトル As c印刷_Cell = pd1

        pd = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .NoFrame = True
            .FontSet(_fntSize, "ＭＳ ゴシック", True, False)
            .width = 120
            If mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_SpO2 Then
                ' The value is widened first, then any full-width "％" is removed, because the unit
                ' cell that follows already prints ％.
                .Text1 = Replace(StrConv(i利用者データ.バイタル記録_SpO2, VbStrConv.Wide), "％", "")
            Else
                .FontSet(_fntSize - 3, "ＭＳ ゴシック", False, False)
                .Text1 = "(計測なし)"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With

        pd.CellCreate直線(pdList, pd.left, pd.top + pd.height, pd.width, 4, en.印刷セル_線色.黒)

        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .width = 100
            .Text1 = "％"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = CType(4, en.印刷セル_テキスト印刷位置)
        End With

        ' Zero width with left at i印刷_Width and right alignment puts the note flush against the
        ' right edge of the area, one row below the SpO2 row.
        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With pd
            .left = i印刷_Width
            .width = 0
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .Text1 = "（SpO2は血液にどの程度、酸素が含まれているかを示します。）　"
        End With

        ' Its bottom edge is where the 臨時測定 heading is placed.
        Dim pdSpO2説明 As c印刷_Cell = pd

#End Region

#Region "体重"
        ' Weight has no display flag here: an empty result prints a blank cell in the smaller font
        ' instead of "(計測なし)".
        Dim s体重 As String = i利用者データ.f_バイタル記録_体重_Forお便りノート()
        pd = pdSpO2タイトル.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            ' Shifts the weight label 220 right of the position copied from the SpO2 title, so it
            ' shares the SpO2 row.
            .left += 220
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = "体重："
        End With

        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .NoFrame = True
            .FontSet(_fntSize, "ＭＳ ゴシック", True, False)
            .width = 180
            If "" = s体重 Then
                .FontSet(_fntSize - 3, "ＭＳ ゴシック", False, False)
                .Text1 = ""
            Else
                .Text1 = StrConv(s体重, VbStrConv.Wide)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With

        pd.CellCreate直線(pdList, pd.left, pd.top + pd.height, pd.width, 4, en.印刷セル_線色.黒)

        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd
            .NoFrame = True
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .Text1 = " ㎏"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
        End With
#End Region

        '臨時測定
        pd = pdTitle.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With pd
            ' Only the top is taken from the SpO2 note; left and size come from the title cell.
            .top = pdSpO2説明.top + pdSpO2説明.height
            .Text1 = "臨時測定"
        End With
        Dim pd臨時測定 As c印刷_Cell = pd

        ' Each list is fetched for the user's PK_Key and a single vital name. If the matching
        ' display flag is off, the list is cleared so the loop below skips it.
        Dim d体温記録 As List(Of cデータ_バイタル) = i利用者データ.f_Findバイタル記録リスト(i利用者データ.利用者キャッシュ.PK_Key, New String() {"体温"}, True)
        If mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_体温 Then
        Else
            d体温記録.Clear()
        End If
        Dim d血圧記録 As List(Of cデータ_バイタル) = i利用者データ.f_Findバイタル記録リスト(i利用者データ.利用者キャッシュ.PK_Key, New String() {"血圧"}, True)
        If mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_血圧 Then
        Else
            d血圧記録.Clear()
        End If
        Dim d脈拍記録 As List(Of cデータ_バイタル) = i利用者データ.f_Findバイタル記録リスト(i利用者データ.利用者キャッシュ.PK_Key, New String() {"脈拍"}, True)
        If mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_脈拍 Then
        Else
            d脈拍記録.Clear()
        End If
        Dim dSpO2記録 As List(Of cデータ_バイタル) = i利用者データ.f_Findバイタル記録リスト(i利用者データ.利用者キャッシュ.PK_Key, New String() {"SpO2"}, True)
        If mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_SpO2 Then
        Else
            dSpO2記録.Clear()
        End If

        ' Font size for the per-vital labels in the 臨時測定 rows.
        Dim _cnt As Integer = 7
        Dim bLast As Boolean = False

        For Each d As List(Of cデータ_バイタル) In {
            d体温記録, d血圧記録, d脈拍記録, dSpO2記録
            }
            ' A vital needs at least two records, because its last record is never listed here.
            ' Indices run from max(0, Count-4) to Count-2. With 6 records that is 2 to 4, three
            ' rows; with 2 records it is index 0 only.
            If 1 < d.Count Then
                Dim w As Integer = 340
                Dim iStart As Integer = Math.Max(0, d.Count - 1 - 3)
                Dim iEnd As Integer = d.Count - 1 - 1
                ' Records that at least one vital produced a row, which decides how the bottom is
                ' computed after the loop.
                bLast = True

                ' Row cells are collected in pds and added to pdList only after the row is built.
                ' The blank seed cell at index 0 is removed right after the first copy.
                Dim pds As New List(Of c印刷_Cell)
                pds.Add(New c印刷_Cell())
                ' The label copies down from the previous label, or from the 臨時測定 heading for the
                ' first row, so rows stack downward.
                pd = pd.CellCopy(pds, en.印刷セル_コピー方向.下)
                pds.RemoveAt(0)
                With pd
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左
                    .FontSet(_cnt, "ＭＳ ゴシック", False, False)
                    .width = 150
                    .Text1 = "　　"
                    ' The lists are told apart by reference, so each branch matches only the list
                    ' fetched for its vital.
                    If d体温記録.Equals(d) Then
                        .Text1 &= "体温"
                        ' The first reading cell is a copy of the label made with direction value
                        ' 0. Each reading then copies right from it, so readings run across the
                        ' row, each w = 340 wide, from oldest to newest.
                        Dim pdd As c印刷_Cell = pd.CellCopy(pds, CType(0, en.印刷セル_コピー方向))
                        For i As Integer = iStart To iEnd
                            pdd = pdd.CellCopy(pds, en.印刷セル_コピー方向.右)
                            With pdd
                                .FontSet(9, "ＭＳ ゴシック", False, False)
                                .width = w
                                .Text1 = " " & fc.d日付関係.時間HM(d(i).記録日時, False) & " " & d(i).体温 & "℃"
                            End With
                        Next
                    ElseIf d血圧記録.Equals(d) Then
                        .Text1 &= "血圧"
                        Dim pdd As c印刷_Cell = pd.CellCopy(pds, CType(0, en.印刷セル_コピー方向))
                        For i As Integer = iStart To iEnd
                            pdd = pdd.CellCopy(pds, en.印刷セル_コピー方向.右)
                            With pdd
                                .FontSet(9, "ＭＳ ゴシック", False, False)
                                .width = w
                                .Text1 = " " & fc.d日付関係.時間HM(d(i).記録日時, False) & " " & d(i).血圧_高 & "-" & d(i).血圧_低 & " mmHg"
                            End With
                        Next

                    ElseIf d脈拍記録.Equals(d) Then
                        .Text1 &= "脈拍"
                        Dim pdd As c印刷_Cell = pd.CellCopy(pds, CType(0, en.印刷セル_コピー方向))
                        For i As Integer = iStart To iEnd
                            pdd = pdd.CellCopy(pds, en.印刷セル_コピー方向.右)
                            With pdd
                                .FontSet(9, "ＭＳ ゴシック", False, False)
                                .width = w
                                .Text1 = " " & fc.d日付関係.時間HM(d(i).記録日時, False) & " " & d(i).脈拍 & "回"
                            End With
                        Next

                    ElseIf dSpO2記録.Equals(d) Then
                        .Text1 &= "SpO2"
                        Dim pdd As c印刷_Cell = pd.CellCopy(pds, CType(0, en.印刷セル_コピー方向))
                        For i As Integer = iStart To iEnd
                            pdd = pdd.CellCopy(pds, en.印刷セル_コピー方向.右)
                            With pdd
                                .FontSet(9, "ＭＳ ゴシック", False, False)
                                .width = w
                                .Text1 = " " & fc.d日付関係.時間HM(d(i).記録日時, False) & " " & d(i).酸素 & "％"
                            End With
                        Next
                    End If
                    ' Appends this row's label and reading cells to the output list.
                    For Each pdc As c印刷_Cell In pds
                        pdList.Add(pdc)
                    Next
                End With
            End If
        Next

        ' With at least one row printed, the bottom is the last row's label. Otherwise the heading
        ' gets " (記録なし)" and four heading heights are reserved below its top.
        If bLast Then
            i印刷_Bottom = pd.top + pd.height
        Else
            pd臨時測定.Text1 += " (記録なし)"
            i印刷_Bottom = pd臨時測定.top + pd臨時測定.height * 4
        End If

        Return i印刷_Bottom
    End Function


End Class
