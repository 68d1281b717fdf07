' Builds the printable cell layout for the social-welfare-corporation reduction block of a form
' and appends the cells to pDataList. The exchange-information ID in ydKihon decides which service
' types become detail rows. Records in yd are matched to those rows by service type code. The
' title, rate, column-header and detail cells are then placed one after another with CellCopy,
' each relative to an earlier cell. endOfTop is both read and written: the block starts 15 below
' its incoming value, and it is reset to the bottom of the title box.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports FC.FCConvert
Partial Public Class cListRecord


#Region "サービス種類コードの定義"        'H07/08/20
#Region "総合事業関連の追加"
#End Region
#End Region


    ''' <summary>
    ''' pDataList receives the new cells, yd holds the per-service reduction records, ydKihon
    ''' supplies the exchange-information ID, and endOfTop is moved to the bottom of the title box
    ''' when the method returns.
    ''' </summary>
    Public Sub Print様式2_3_8_社会福祉法人軽減額(ByRef pDataList As List(Of c印刷_Cell), ByRef columnList() As Short, ByVal yd() As cRecord, ByVal ydKihon As cRecord, ByRef endOfTop As Integer)
        Dim i As Integer
        Dim 軽減率 As Long
        Dim 軽減率表示 As String
        Dim dset As c印刷_Cell
        Dim rowCnt As Integer
        Dim sName() As String
        Dim aColor As Long
        Dim topPos As Integer
        Dim fixLen As Short

        Dim kRec As cListRecord.c印刷用_軽減額データ()
        Dim serviceList(,) As String
        Dim kII As Integer

        Dim fonth As Integer = 10

        aColor = RGB(212, 212, 212)

        ' Leaves a 15-unit gap below whatever the caller printed last.
        topPos = endOfTop + 15

        '---軽減額━軽減率のコピー元となるセルデータ------------------------------------------
        Dim 軽減率印刷用 As c印刷_Cell
        Dim コピー元 As c印刷_Cell
        Dim row数 As Integer = 0
        ' kRec starts with one slot so it is never Nothing, even if neither branch below resizes
        ' it.
        ReDim kRec(0)


        ' For IDs outside the 様式二 family, the rows are a fixed list per ID and records are placed
        ' by service code. Inside that family, rows are fixed at three and records are placed by
        ' their position in yd.
        If ydKihon._交換情報識別番号 <> num識別番号.様式二 AndAlso ydKihon._交換情報識別番号 <> num識別番号.様式二の二 AndAlso ydKihon._交換情報識別番号 <> num識別番号.様式二の三 Then
            ReDim serviceList(0, 0)

            '明細0の作成  (それ以降の明細はコピーで作る)
            'サービス名だけ印刷する
            '--行数指定------------------------------------

            Select Case ydKihon._交換情報識別番号
                Case "7143"
                    ReDim serviceList(0, 1)
                    serviceList(0, 0) = サービス番号_21_短期入所生活介護
                    serviceList(0, 1) = サービス名称_21_短期入所生活介護
                Case "7144"
                    ReDim serviceList(0, 1)
                    serviceList(0, 0) = サービス番号_24_介護予防短期入所生活介護
                    serviceList(0, 1) = サービス名称_24_介護予防短期入所生活介護
                Case "7183"
                    ReDim serviceList(1, 1)
                    serviceList(0, 0) = サービス番号_51_介護福祉施設サービス
                    serviceList(0, 1) = サービス名称_51_介護福祉施設サービス
                    serviceList(1, 0) = サービス番号_54_地域密着型介護老人福祉施設入所者生活介護
                    serviceList(1, 1) = サービス名称_54_地域密着型介護老人福祉施設入所者生活介護
                ' Any other ID keeps the 1x1 serviceList from above. Its Length of 1 divided by 2
                ' gives 0 rows, so kRec becomes empty and no detail rows print.
                Case Else '----------------------------------------------------
            End Select

            ' Rank is 2 and each row has two columns (code, name), so Length \ Rank is the row
            ' count. For "7183", serviceList(1,1) has Length 4, so 4 \ 2 = 2 rows.
            row数 = serviceList.Length \ serviceList.Rank
            ReDim kRec(row数 - 1)
            For kII = 0 To kRec.Length - 1
                kRec(kII) = New c印刷用_軽減額データ()
                With kRec(kII)
                    .印刷用_サービス種類コード = serviceList(kII, 0)
                    .印刷用_サービス名称 = serviceList(kII, 1)
                End With
            Next

            ' Each non-null record is attached to the row whose service code it matches. If two
            ' records share a code, the later one replaces the earlier one, and records whose code
            ' is not listed are dropped.
            For Each dYd As cRecord In yd
                If Not dYd Is Nothing Then
                    For Each kR As cListRecord.c印刷用_軽減額データ In kRec
                        If dYd.サービス種類コード = kR.印刷用_サービス種類コード Then
                            '---該当部に代入-----------------------------------------
                            kR.c軽減額 = dYd

                        End If
                    Next
                End If
            Next

        Else  '（新総合事業対応）
            ' Gives serviceList a code/name shape with one empty entry, so the row count later in
            ' this branch is 1 when the ID matches no case below.
            ReDim serviceList(0, 1)
            serviceList(0, 0) = ""
            serviceList(0, 1) = ""

            Select Case ydKihon._交換情報識別番号
                Case "7131"
                    '7131で表示するサービスコードを配列に格納
                    ReDim serviceList(9, 1)
                    serviceList(0, 0) = サービス番号_11_訪問介護
                    serviceList(0, 1) = サービス名称_11_訪問介護
                    serviceList(1, 0) = サービス番号_15_通所介護
                    serviceList(1, 1) = サービス名称_15_通所介護
                    serviceList(2, 0) = サービス番号_76_定期巡回随時対応型訪問介護看護
                    serviceList(2, 1) = サービス名称_76_定期巡回随時対応型訪問介護看護
                    serviceList(3, 0) = サービス番号_71_夜間対応型訪問介護
                    serviceList(3, 1) = サービス名称_71_夜間対応型訪問介護
                    serviceList(4, 0) = サービス番号_72_認知症対応型通所介護
                    serviceList(4, 1) = サービス名称_72_認知症対応型通所介護
                    serviceList(5, 0) = サービス番号_73_小規模多機能型居宅介護
                    serviceList(5, 1) = サービス名称_73_小規模多機能型居宅介護
                    serviceList(6, 0) = サービス番号_77_複合型サービス
                    serviceList(6, 1) = サービス名称_77_複合型サービス
                    serviceList(7, 0) = サービス番号_68_小規模多機能型居宅介護_短期利用型      'H21.5
                    serviceList(7, 1) = サービス名称_68_小規模多機能型居宅介護_短期利用型      'H21.5
                    serviceList(8, 0) = サービス番号_78_地域密着型通所介護
                    serviceList(8, 1) = サービス名称_78_地域密着型通所介護
                    serviceList(9, 0) = サービス番号_79_看護小規模多機能型居宅介護_短期利用型      'H21.5
                    serviceList(9, 1) = サービス名称_79_看護小規模多機能型居宅介護_短期利用型      'H21.5
                Case "7132"
                    '7132で表示するサービスコードを配列に格納
                    ReDim serviceList(4, 1)
                    serviceList(0, 0) = サービス番号_61_介護予防訪問介護
                    serviceList(0, 1) = サービス名称_61_介護予防訪問介護
                    serviceList(1, 0) = サービス番号_65_介護予防通所介護
                    serviceList(1, 1) = サービス名称_65_介護予防通所介護
                    serviceList(2, 0) = サービス番号_74_介護予防認知症対応型通所介護
                    serviceList(2, 1) = サービス名称_74_介護予防認知症対応型通所介護
                    serviceList(3, 0) = サービス番号_75_介護予防小規模多機能型居宅介護
                    serviceList(3, 1) = サービス名称_75_介護予防小規模多機能型居宅介護
                    serviceList(4, 0) = サービス番号_69_介護予防小規模多機能型居宅介護_短期利用型      'H21.5
                    serviceList(4, 1) = サービス名称_69_介護予防小規模多機能型居宅介護_短期利用型      'H21.5
                Case "71R1"
                    '71R1で表示するサービスコードを配列に格納
                    ReDim serviceList(7, 1)
                    serviceList(0, 0) = サービス番号_A1_訪問型サービス_みなし
                    serviceList(0, 1) = サービス名称_A1_訪問型サービス_みなし
                    serviceList(1, 0) = サービス番号_A2_訪問型サービス_独自
                    serviceList(1, 1) = サービス名称_A2_訪問型サービス_独自
                    serviceList(2, 0) = サービス番号_A3_訪問型サービス_独自定率
                    serviceList(2, 1) = サービス名称_A3_訪問型サービス_独自定率
                    serviceList(3, 0) = サービス番号_A4_訪問型サービス_独自定額
                    serviceList(3, 1) = サービス名称_A4_訪問型サービス_独自定額
                    serviceList(4, 0) = サービス番号_A5_通所型サービス_みなし
                    serviceList(4, 1) = サービス名称_A5_通所型サービス_みなし
                    serviceList(5, 0) = サービス番号_A6_通所型サービス_独自
                    serviceList(5, 1) = サービス名称_A6_通所型サービス_独自
                    serviceList(6, 0) = サービス番号_A7_通所型サービス_独自定率
                    serviceList(6, 1) = サービス名称_A7_通所型サービス_独自定率
                    serviceList(7, 0) = サービス番号_A8_通所型サービス_独自定額
                    serviceList(7, 1) = サービス名称_A8_通所型サービス_独自定額
                Case Else
            End Select

            ' The row count is fixed at three, whatever the ID and however many records arrive. It
            ' also sets the title box height, 70 + 40 * 3 = 190.
            row数 = 3  '３行で固定（明細情報は１つずつを基本とする）
            ReDim kRec(row数 - 1)
            Dim idx As Integer = 0
            For kII = 0 To kRec.Length - 1
                kRec(kII) = New c印刷用_軽減額データ()
            Next
            ' idx follows the record's position in yd, so record n fills row n. A null record
            ' leaves its row blank but still uses up an index.
            For Each dYd As cRecord In yd
                If Not dYd Is Nothing Then
                    ' Replaces the row with a fresh object, so a record whose code is not in
                    ' serviceList leaves an empty row instead of keeping earlier data.
                    kRec(idx) = New c印刷用_軽減額データ()
                    ' Uses / rather than \, but serviceList always has two columns here, so the
                    ' quotient is a whole number. For "7132", Length 10 / 2 gives 5 codes to
                    ' check.
                    For kII = 0 To CInt(serviceList.Length / serviceList.Rank) - 1
                        If (dYd.サービス種類コード = serviceList(kII, 0)) Then
                            With kRec(idx)
                                .印刷用_サービス種類コード = serviceList(kII, 0)
                                .印刷用_サービス名称 = serviceList(kII, 1)
                                .c軽減額 = dYd
                            End With

                            ' Stops searching once a code matches; the jump lands on the idx
                            ' increment so the next record goes to the next row.
                            GoTo NEXT_LEND
                        End If
                    Next
                End If
NEXT_LEND:
                ' Runs for every element of yd, including null ones, because the label sits after
                ' the null check.
                idx = idx + 1
            Next

        End If

        'Print_HTitleBox
        軽減率印刷用 = New c印刷_Cell
        pDataList.Add(軽減率印刷用)
        With 軽減率印刷用
            .Text1 = "社会福祉法"
            .Text2 = "人等による"
            .Text3 = "軽減欄　　"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FrameBold = 5
            .top = topPos
            .left = fonth + 0
            ' The height must cover the 70-unit header plus the detail rows: 170 for "7183" and
            ' 110 for "7143"/"7144". The three-row IDs get 70 + 40 * 3 = 190. Other IDs keep
            ' whatever height a new cell starts with.
            Select Case ydKihon._交換情報識別番号

                Case "7183"
                    .height = 170
                Case "7131"
                    .height = 70 + 40 * row数
                Case "7132"
                    .height = 70 + 40 * row数
                Case "71R1"
                    .height = 70 + 40 * row数
                Case "7143", "7144"
                    .height = 110
                Case Else
            End Select
            .width = 180
        End With

        ' Only the title box sets the new bottom. The header and detail cells to its right are
        ' drawn within its height.
        endOfTop = 軽減率印刷用.top + 軽減率印刷用.height

        'Print_HTitle 軽減率の項目名部---------------------------------
        軽減率印刷用 = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The rate header sits to the right of the title box. A reference to it is kept as コピー元 so
        ' the first detail row can be copied straight below it.
        With 軽減率印刷用
            .Text1 = "軽減率"
            Select Case ydKihon._交換情報識別番号
                Case "7131"
                    .height = 70
                Case "7132"
                    .height = 70
                Case Else
                    .height = 70
            End Select
            .width = 140
        End With

        '------------------------------------------------------------
        コピー元 = 軽減率印刷用
        ' With two or more records, the rate from yd(1) is used if positive, otherwise from yd(0).
        ' Any positive rate in yd(2) through yd(4) then overrides it, and the last positive one
        ' wins. For rates 10, 0, 25, yd(1) is skipped, 10 is taken from yd(0), and yd(2) then
        ' gives 25. A single record gives its rate even when 0, and an empty yd leaves 0.
        If yd.Length >= 2 Then
            If yd(1) IsNot Nothing AndAlso yd(1).軽減率 > 0 Then
                軽減率 = yd(1).軽減率
            ElseIf yd(0) IsNot Nothing AndAlso 0 < yd(0).軽減率 Then
                軽減率 = yd(0).軽減率
            End If
            If yd.Length >= 3 Then
                If yd(2) IsNot Nothing AndAlso yd(2).軽減率 > 0 Then 軽減率 = yd(2).軽減率
                If yd.Length >= 4 Then
                    If yd(3) IsNot Nothing AndAlso yd(3).軽減率 > 0 Then 軽減率 = yd(3).軽減率
                    If yd.Length >= 5 Then
                        If yd(4) IsNot Nothing AndAlso yd(4).軽減率 > 0 Then 軽減率 = yd(4).軽減率
                    End If
                End If
            End If
            '軽減率が 0で複数ある場合は
        ElseIf 1 = yd.Length AndAlso yd(0) IsNot Nothing Then
            軽減率 = yd(0).軽減率
        End If
        軽減率表示 = VB.Right(Space(4) & Format(軽減率, "####"), 4)

        '-------------------------------------------------------------------------
        '---軽減額の上部枠-----------------------------------------------------------------
        dset = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.右, 1)

        ' dset is a bold frame 160 wide around the four rate digit cells, 4 x 40. Those digit
        ' cells start from the header cell, not from dset, so they share its left edge. The rate
        ' is right-aligned in four characters: 50 becomes two spaces and "50", one character per
        ' cell. A rate of 0 prints blank because "####" formats zero as an empty string.
        With dset
            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .width = 160
        End With
        '最上位の桁(4桁まで)を表示
        For i = 1 To 4
            軽減率印刷用 = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.右, 1)
            With 軽減率印刷用
                .width = 40
                .FrameBold = 0
                .Text1 = Mid(軽減率表示, i, 1)
            End With
        Next
        軽減率印刷用 = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.同位置, 1)
        ' A small borderless, zero-width marker placed on the last digit cell, moved down 8 and
        ' aligned to the bottom.
        With 軽減率印刷用
            .Text1 = "▲"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .NoFrame = True
            .top = .top + 8
            .width = 0
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
        End With


        'Print_子要素
        pDataList.Add(dset)
        軽減率印刷用 = 軽減率印刷用.CellCopy(dset, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The percent sign is placed to the right of the whole rate frame dset, not the last
        ' digit, so it clears all four digit cells.
        With 軽減率印刷用
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .width = 120
            .Text1 = "％"
        End With

        軽減率印刷用 = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The three amount headers are each 300 wide, matching the 300-wide amount frames built
        ' for every detail row below.
        With 軽減率印刷用
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .width = 300
            .Text1 = "受領すべき利用者"
            .Text2 = "負担の総額(円)"
        End With
        軽減率印刷用 = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.右, 1)
        With 軽減率印刷用
            .Text1 = "軽減額(円)"
        End With

        軽減率印刷用 = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.右, 1)
        With 軽減率印刷用
            .Text1 = "軽減後利用者"
            .Text2 = "負担額(円)"
        End With
        軽減率印刷用 = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.右, 1)
        With 軽減率印刷用
            ' The remarks column runs from its left edge to printWidth, so it takes whatever width
            ' is left on the line.
            .width = printWidth - .left
            .Text1 = "備考"
        End With


        ' Both branches give 40, so every row is 40 high except the service 54 row below.
        If ydKihon._交換情報識別番号 = num識別番号.様式二 Then
            fixLen = 40
        Else
            fixLen = 40
        End If

        '枠を共通情報に置き換える---------------------------------------------------------
        '---軽減額━サービスの種類コード部-------------------------------------------------

        rowCnt = 1  'タイトルに軽減率が入っているので
        ' Each row is copied below the previous row's code cell, starting from the rate header.
        ' The columns line up with the header cells above because they use the same widths.
        For Each kI As cListRecord.c印刷用_軽減額データ In kRec
            '0行目だけKOPY（軽減率 種類コード　サービス名称）
            軽減率印刷用 = 軽減率印刷用.CellCopy(コピー元, pDataList, en.印刷セル_コピー方向.下, 1)     '軽減率に入っていると同じ情報
            With 軽減率印刷用
                ' The service 54 row is 1.5 x 40 = 60 high, leaving room for its name split over
                ' two lines.
                If kI.印刷用_サービス種類コード = サービス番号_54_地域密着型介護老人福祉施設入所者生活介護 Then
                    .height = fixLen * 1.5
                Else
                    .height = fixLen
                End If
                .TextAlignV = en.印刷セル_テキスト印刷位置.センター

                ' This code cell becomes the copy source for the next row, so each row is stacked
                ' directly under the one before.
                .width = 60
                .Text1 = kI.印刷用_サービス種類コード
            End With
            コピー元 = 軽減率印刷用

            軽減率印刷用 = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.右, 1)

            With 軽減率印刷用
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .width = 360
                .FontName = "ＭＳ ゴシック"
                ' The font size is chosen per service code so that longer names fit the 360-wide
                ' cell. Codes not listed use 8.
                If kI.印刷用_サービス種類コード = サービス番号_77_複合型サービス Then
                    .Text1 = kI.印刷用_サービス名称
                    .Fontsize = 4
                ElseIf (kI.印刷用_サービス種類コード = サービス番号_76_定期巡回随時対応型訪問介護看護) OrElse (kI.印刷用_サービス種類コード = サービス番号_68_小規模多機能型居宅介護_短期利用型) Then
                    .Text1 = kI.印刷用_サービス名称
                    .Fontsize = 5
                ElseIf kI.印刷用_サービス種類コード = サービス番号_54_地域密着型介護老人福祉施設入所者生活介護 Then
                    ' ReDim Preserve makes indices 0 to 2 exist, so reading sName(1) and sName(2)
                    ' cannot fail when MakeSentence returns fewer pieces. Any pieces beyond index
                    ' 2 are dropped.
                    sName = MakeSentence(kI.印刷用_サービス名称, 13, vbCrLf, False)
                    ReDim Preserve sName(2)
                    .Text1 = sName(1)
                    .Text2 = sName(2)
                    .Fontsize = 6
                Else
                    If (kI.印刷用_サービス種類コード = サービス番号_74_介護予防認知症対応型通所介護) _
                        OrElse (kI.印刷用_サービス種類コード = サービス番号_75_介護予防小規模多機能型居宅介護) _
                        OrElse (kI.印刷用_サービス種類コード = サービス番号_76_定期巡回随時対応型訪問介護看護) _
                        OrElse (kI.印刷用_サービス種類コード = サービス番号_A3_訪問型サービス_独自定率) OrElse (kI.印刷用_サービス種類コード = サービス番号_A4_訪問型サービス_独自定額) _
                        OrElse (kI.印刷用_サービス種類コード = サービス番号_A7_通所型サービス_独自定率) OrElse (kI.印刷用_サービス種類コード = サービス番号_A8_通所型サービス_独自定額) Then

                        .Fontsize = 6
                    ElseIf kI.印刷用_サービス種類コード = サービス番号_79_看護小規模多機能型居宅介護_短期利用型 _
                        OrElse kI.印刷用_サービス種類コード = サービス番号_69_介護予防小規模多機能型居宅介護_短期利用型 Then
                        .Fontsize = 4
                    Else
                        .Fontsize = 8
                    End If
                    .Text1 = kI.印刷用_サービス名称
                End If
            End With

            ' Each amount column is a 300-wide frame holding six 50-wide digit cells, 6 x 50 =
            ' 300, filled one character per cell.
            dset = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.右, 1)
            With dset
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .width = 300
            End With

            ' The amount is converted with Val and CInt and padded on the left to six characters.
            ' For example, "1234" becomes two spaces and "1234". A record whose rate is 0 gives
            ' six spaces, so all three amounts print blank.
            If ((kI.c軽減額.軽減率) <> 0) Then
                軽減率表示 = Space(6 - Len(CStr(CInt(Val(kI.c軽減額.受領すべき利用者負担額の総額))))) + CStr(CInt(Val(kI.c軽減額.受領すべき利用者負担額の総額)))
            Else
                軽減率表示 = Space(6)
            End If

            ' The first digit cell is placed at the frame's own position, with no border and a
            ' width of 50. Each later digit cell is copied to the right of the previous one.
            For i = 1 To Len(軽減率表示)
                If i = 1 Then
                    軽減率印刷用 = 軽減率印刷用.CellCopy(dset, pDataList, en.印刷セル_コピー方向.同位置, 1)

                    軽減率印刷用.FrameBold = 0
                    軽減率印刷用.width = 50
                Else
                    軽減率印刷用 = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.右, 1)
                End If
                軽減率印刷用.Text1 = Mid(軽減率表示, i, 1)
                軽減率印刷用.TextAlignH = en.印刷セル_テキスト印刷位置.センター

            Next i

            ' The frame is added after its digit cells.
            pDataList.Add(dset)

            ' The next frame is copied to the right of the previous frame, not of the last digit
            ' cell, so columns step by exactly 300.
            dset = 軽減率印刷用.CellCopy(dset, pDataList, en.印刷セル_コピー方向.右, 1)
            With dset
                .width = 300
            End With

            ' Same six-character padding and rate-0 blanking as the total-burden column, applied
            ' to the reduction amount.
            If ((kI.c軽減額.軽減率) <> 0) Then
                軽減率表示 = Space(6 - Len(CStr(CInt(Val(kI.c軽減額.軽減額))))) + CStr(CInt(Val(kI.c軽減額.軽減額)))
            Else
                軽減率表示 = Space(6)
            End If

            'Print_子要素

            For i = 1 To Len(軽減率表示)
                If i = 1 Then
                    軽減率印刷用 = 軽減率印刷用.CellCopy(dset, pDataList, en.印刷セル_コピー方向.同位置, 1)

                    軽減率印刷用.FrameBold = 0
                    軽減率印刷用.width = 50
                Else
                    軽減率印刷用 = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.右, 1)
                End If
                軽減率印刷用.Text1 = Mid(軽減率表示, i, 1)
                軽減率印刷用.TextAlignH = en.印刷セル_テキスト印刷位置.センター

            Next i

            pDataList.Add(dset)

            dset = 軽減率印刷用.CellCopy(dset, pDataList, en.印刷セル_コピー方向.右, 1)
            With dset
                .width = 300
            End With

            ' Same padding and blanking again, applied to the burden after reduction.
            If ((kI.c軽減額.軽減率) <> 0) Then
                軽減率表示 = Space(6 - Len(CStr(CInt(Val(kI.c軽減額.軽減後利用者負担額))))) + CStr(CInt(Val(kI.c軽減額.軽減後利用者負担額)))
            Else
                軽減率表示 = Space(6)
            End If

            'Print_子要素

            For i = 1 To Len(軽減率表示)
                If i = 1 Then
                    軽減率印刷用 = 軽減率印刷用.CellCopy(dset, pDataList, en.印刷セル_コピー方向.同位置, 1)

                    軽減率印刷用.FrameBold = 0
                    軽減率印刷用.width = 50
                Else
                    軽減率印刷用 = 軽減率印刷用.CellCopy(軽減率印刷用, pDataList, en.印刷セル_コピー方向.右, 1)
                End If
                軽減率印刷用.Text1 = Mid(軽減率表示, i, 1)
                軽減率印刷用.TextAlignH = en.印刷セル_テキスト印刷位置.センター

            Next i

            pDataList.Add(dset)

            軽減率印刷用 = 軽減率印刷用.CellCopy(dset, pDataList, en.印刷セル_コピー方向.右, 1)
            With 軽減率印刷用
                ' Remarks text comes straight from the record. The cell stretches to printWidth
                ' like the remarks header.
                .Text1 = kI.c軽減額.備考
                .width = printWidth - .left
            End With

        Next kI
    End Sub

End Class
