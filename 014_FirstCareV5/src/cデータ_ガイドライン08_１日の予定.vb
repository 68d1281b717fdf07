' Holds the free-text fields of the daily-schedule assessment sheet and lays them out as a printed
' grid of 48 half-hour rows running from 4:00 to 4:00 the next day. Each multi-line field is split
' on carriage returns, so its Nth line fills the Nth row of its column. An hour scale, period
' bands and a symbol legend are drawn beside and below the grid. Printガイドライン builds a fresh cell
' list, fills it top to bottom and then appends it to the shared m印刷処理.PrintDataListOfList. When a
' new record is created, SetParamaterTo関連データAt新規作成時 copies the user and registration keys from the
' base guideline record.
Option Explicit On
Option Strict On
Imports FCLib
Imports FirstCareV5.Interface_データ共通
Imports System.Drawing

''' <summary>
''' One assessment record per registration, tied to its base guideline record through FK_利用者 and
''' 登録seq番号.
''' </summary>
Public Class cデータ_ガイドライン08_１日の予定
    Inherits Abstractデータ_アセスメント_ガイドライン
    Implements Iデータ_計画書系_新規_複写_関連データ有

    ''' <summary>
    ''' Text separated by vbCr, one line per half-hour row starting at 4:00. Only the first 48 lines
    ''' are printed, each cut to 13 characters.
    ''' </summary>
    Public 本人の生活リズム As String
    Public 一日の予定_希望 As String
    ''' <summary>
    ''' Same row-per-line layout as 本人の生活リズム, but printed in a 225-wide column, so each line is cut
    ''' to 6 characters; 一日の予定_サービス実施 is printed the same way.
    ''' </summary>
    Public 一日の予定_家族実施 As String
    Public 一日の予定_サービス実施 As String
    ''' <summary>
    ''' Per-row marks: a row prints ○ if its line contains ○, otherwise ● if it contains ●,
    ''' otherwise blank. Any other text in the line is not printed.
    ''' </summary>
    Public 一日の予定_要援助 As String
    Public サービスリスト As String
    ''' <summary>
    ''' Factory used through the interface, so callers can create a blank record without knowing the
    ''' concrete type.
    ''' </summary>
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_ガイドライン08_１日の予定
    End Function

    ''' <summary>
    ''' ParentData must really be a cデータ_ガイドライン00_基準. DirectCast throws InvalidCastException for any
    ''' other type, and a Nothing parent fails on the first member access.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        Dim Pdata As cデータ_ガイドライン00_基準 = DirectCast(ParentData, cデータ_ガイドライン00_基準)
        Me.FK_利用者 = Pdata.FK_利用者
        Me.氏名 = Pdata.氏名
        Me.登録seq番号 = Pdata.登録seq番号
        Pdata = Nothing
    End Sub

    ''' <summary>
    ''' Returns the runtime type, so a subclass reports its own type rather than this one.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' A Nothing item list is passed together with this record's fixed table name.
    ''' </summary>
    Public Sub New()
        MyClass.New(Nothing, "T_アセスメント_ガイドライン08_一日の予定")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
    End Sub
    ''' <summary>
    ''' 印刷データ作成処理
    ''' </summary>
    Public Overrides Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Short, grayColor As System.Drawing.Color, arg基準データ As cデータ_ガイドライン00_基準, ByVal argデータ_認定調査 As cデータ_利用者情報_認定調査票)
        pdList = New List(Of c印刷_Cell)
        Dim yBase As Integer
        Dim x As Integer
        Dim y As Integer
        Dim i As Integer


        Dim daySarea() As String = Nothing
        Dim setuiArea() As String = Nothing
        Dim syuuArea() As String = Nothing
        Dim kunrenArea() As String = Nothing
        Dim hyouka() As String = Nothing

        Dim data60(0) As String

        Dim pd As c印刷_Cell
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = "■１日のスケジュール"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央

            .NoFrame = True
            .left = 0
            .top = 48
            .height = 0
            .width = printWidth
        End With

        ReDim daySarea(0 To 0)
        ReDim setuiArea(0 To 0)
        ReDim syuuArea(0 To 0)
        ReDim kunrenArea(0 To 0)
        ReDim hyouka(0 To 0)

        ' The leading vbCr puts an empty string at index 0, so line N of the text lands at index
        ' N, which matches row N. For example, "A" & vbCr & "B" becomes {"", "A", "B"}.
        daySarea = Split(vbCr & 本人の生活リズム, vbCr)
        ' Widens or truncates the array to indexes 0–48, so rows 1–48 always exist. Lines past the
        ' 48th are dropped, and missing slots hold Nothing, which Left and InStr treat as an empty
        ' string.
        ReDim Preserve daySarea(0 To 48)

        setuiArea = Split(vbCr & 一日の予定_希望, vbCr)
        ReDim Preserve setuiArea(0 To 48)
        syuuArea = Split(vbCr & 一日の予定_家族実施, vbCr)
        ReDim Preserve syuuArea(0 To 48)
        kunrenArea = Split(vbCr & 一日の予定_サービス実施, vbCr)
        ReDim Preserve kunrenArea(0 To 48)
        hyouka = Split(vbCr & 一日の予定_要援助, vbCr)
        ReDim Preserve hyouka(0 To 48)

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "本人の生活リズム"
            .NoFrame = False
            ' First header, 450 wide. The following CellCopy puts the second header to its right,
            ' which is where the data column at x + 450 sits.
            .left = 225
            x = .left
            .top = 60
            yBase = .top
            .height = 80
            .width = 450

            .BackColor = grayColor
        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        pd.Text1 = "本人が自分でしていること"

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "援助の現状"
            .NoFrame = False
            ' Spanning header over the two 225-wide sub-columns at x + 900 and x + 1125. It is
            ' only 40 tall, so the sub-headers fit beneath it inside the 80-high header band.
            .left = x + 900
            .top = yBase
            .height = 40
            .width = 450

            .BackColor = grayColor
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "家族実施"
            .NoFrame = False
            .left = x + 900
            .top = yBase + 40
            .height = 40
            .width = 225

            .BackColor = grayColor
        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        pd.Text1 = "サービス実施"
        pd.Fontsize = 8
        pd.TextAlignH = en.印刷セル_テキスト印刷位置.中央

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "要援助と判断され"
            .Text2 = "る場合に●計画し"
            .Text3 = "た場合に○(確認)"
            .NoFrame = False
            ' Header of the mark column at x + 1350. Its three text lines carry the ●/○ legend
            ' that the mark cells below follow.
            .left = x + 1350
            .top = yBase
            .height = 80
            .width = 225
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            ' Each data row is 40 tall and starts at yBase + 80 = 140, so 48 rows end at 140 + 48
            ' × 40 = 2060. The four columns below repeat this pattern with different x offsets and
            ' truncation lengths.
            .Text1 = Left(daySarea(1), 13)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = False
            .left = x
            .top = yBase + 80
            .height = 40
            .width = 450
        End With

        ' Each CellCopy downward adds a copy of the previous cell to pdList, so every column
        ' yields exactly 48 cells.
        For i = 2 To 48
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd.Text1 = Left(daySarea(i), 13)
        Next

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .Text1 = Left(setuiArea(1), 13)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = False
            .left = x + 450
            .top = yBase + 80
            .height = 40
            .width = 450
        End With

        For i = 2 To 48
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd.Text1 = Left(setuiArea(i), 13)
        Next

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            ' Truncation length follows column width: 13 characters for the 450-wide columns and 6
            ' for the 225-wide ones.
            .Text1 = Left(syuuArea(1), 6)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = False
            .left = x + 900
            .top = yBase + 80
            .height = 40
            .width = 225
        End With

        For i = 2 To 48
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd.Text1 = Left(syuuArea(i), 6)
        Next

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .Text1 = Left(kunrenArea(1), 6)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = False
            .left = x + 1125
            .top = yBase + 80
            .height = 40
            .width = 225
        End With

        For i = 2 To 48
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd.Text1 = Left(kunrenArea(i), 6)
        Next

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            ' ○ is tested before ●, so a line that contains both prints ○.
            If InStr(hyouka(1), "○") > 0 Then
                .Text1 = "○"
            ElseIf InStr(hyouka(1), "●") > 0 Then
                .Text1 = "●"
            Else
                .Text1 = ""
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = False
            .left = x + 1350
            .top = yBase + 80
            .height = 40
            .width = 225
        End With

        For i = 2 To 48
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
            If InStr(hyouka(i), "○") > 0 Then
                pd.Text1 = "○"
            ElseIf InStr(hyouka(i), "●") > 0 Then
                pd.Text1 = "●"
            Else
                pd.Text1 = ""
            End If
        Next

        ' Heavy outline around the mark column, from the top of the header (60) down 80 + 1920 =
        ' 2000 units to the bottom of the last row.
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FrameBold = 10
            .NoFrame = False
            .left = x + 1350
            .top = yBase
            .height = 2000
            .width = 225
        End With

        ' Hour labels are 80 tall, the height of two rows. Top 100 centres the first one on the
        ' 4:00 boundary at 140, and each downward copy centres the next label on the next hour
        ' line.
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = "4"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .NoFrame = True
            ' The labels run 4…24 and then 1…4: 25 labels for the 25 hour boundaries of one
            ' 24-hour day beginning at 4:00.
            .left = 100 + 60
            .top = 100
            .height = 80
            .width = 40
        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "5"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "6"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "7"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "8"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "9"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "10"
        ' Two-digit labels move 20 units left so their digits line up with the single-digit ones.
        ' The copies that follow start from this position.
        pd.left = 100 + 40
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "11"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "12"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "13"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "14"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "15"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "16"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "17"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "18"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "19"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "20"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "21"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "22"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "23"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "24"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        ' Back to single digits after midnight, so the left edge is restored to 160.
        pd.Text1 = "1"
        pd.left = 100 + 60
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "2"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "3"
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "4"

        ' Time-axis line at x = 80 covering all 48 rows (1920 = 48 × 40).
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .AttrLine = True
            .FrameBold = 1

            .height = 1920
            .left = 20 + 60
            .width = 0
            .top = yBase + 80
        End With


        'ここから横線
        pd = New c印刷_Cell
        ' Ticks at yBase + 80·k mark the hour 4 + (k − 1). The seven ticks (k = 1, 3, 5, 9, 15,
        ' 19, 25) mark 4, 6, 8, 12, 18, 22 and 4 o'clock. They bound the period bands labelled
        ' below.
        pdList.Add(pd)
        With pd
            .AttrLine = True
            .FrameBold = 1

            .height = 0
            .left = 20 + 60
            .width = 60
            .top = yBase + 80
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .AttrLine = True
            .FrameBold = 1

            .height = 0
            .left = 20 + 60
            .width = 60
            .top = yBase + 80 * 3
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .AttrLine = True
            .FrameBold = 1

            .height = 0
            .left = 20 + 60
            .width = 60
            .top = yBase + 80 * 5
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .AttrLine = True
            .FrameBold = 1

            .height = 0
            .left = 20 + 60
            .width = 60
            .top = yBase + 80 * 9
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .AttrLine = True
            .FrameBold = 1

            .height = 0
            .left = 20 + 60
            .width = 60
            .top = yBase + 80 * 15
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .AttrLine = True
            .FrameBold = 1

            .height = 0
            .left = 20 + 60
            .width = 60
            .top = yBase + 80 * 19
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .AttrLine = True
            .FrameBold = 1

            .height = 0
            .left = 20 + 60
            .width = 60
            .top = yBase + 80 * 25
        End With

        ' y is used here as the horizontal position of the band labels, not as a vertical one.
        y = 30
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .Text1 = "深"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .left = y
            ' Each two-character band label is stacked vertically by a downward copy and placed
            ' inside its tick band. For example, 深夜 at 180 falls between the ticks at 140 and 300,
            ' and 午前 at 540 falls between 460 and 780.
            .top = yBase + 80 + 40
            .height = 30
            .width = 40
            .BackColor = Color.White
        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "夜"

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .Text1 = "早"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .left = y
            .top = yBase + 80 * 3 + 40
            .height = 30
            .width = 40
            .BackColor = Color.White
        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "朝"

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .Text1 = "午"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .left = y
            .top = yBase + 80 * 6
            .height = 30
            .width = 40
            .BackColor = Color.White
        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "前"

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .Text1 = "午"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .left = y
            .top = yBase + 80 * 11
            .height = 30
            .width = 40
            .BackColor = Color.White
        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "後"

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .Text1 = "夜"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .left = y
            .top = yBase + 80 * 16
            .height = 30
            .width = 40
            .BackColor = Color.White
        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "間"

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .Text1 = "深"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .left = y
            ' yBase + 1680 = 1740 falls in the last band, 22:00–4:00, between the ticks at 1580
            ' and 2060.
            .top = yBase + 80 * 21
            .height = 30
            .width = 40
            .BackColor = Color.White

        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        pd.Text1 = "夜"


        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .Text1 = "◎:排便"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            .left = x + 10
            ' Legend rows sit just under the grid: 60 + 2000 + 80 − 30 = 2110 here and 2150 for
            ' the second row. Each row holds three symbols laid out by copies to the right.
            .top = yBase + 80 * 25 + 80 - 30
            .height = 40
            .width = 150
            .BackColor = Color.White
        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        pd.Text1 = "△:食事"

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        pd.Text1 = "□:起床"

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .Text1 = "○:排尿"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            .left = x + 10
            .top = yBase + 80 * 25 + 120 - 30
            .height = 40
            .width = 150
            .BackColor = Color.White
        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        pd.Text1 = "☆:入浴"

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        pd.Text1 = "■:就寝"


        ' Appends the finished list to the shared print collection, so each call adds one more
        ' list to it and never replaces earlier ones.
        m印刷処理.PrintDataListOfList.Add(pdList)


    End Sub

End Class
