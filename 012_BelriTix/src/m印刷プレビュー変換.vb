Imports System.Drawing.Printing

''' <summary>
''' Turns cell-based print data (PrintDataListOfList: one list of c印刷_Cell per page) into a report:
''' each cell becomes the frames, lines, circles, images and texts of rpt印刷プレビュー変換 on its page, the
''' report is run and its document shown in the preview. Coordinates are tenths of a millimetre.
''' </summary>
Public Module m印刷プレビュー変換

    Public PrintDataListOfList As List(Of List(Of c印刷_Cell))
    ''' <summary>The printable area of the current paper (tenths of a millimetre); cells are placed from its corner.</summary>
    Public PrintableSize As Rectangle
    Public IsPrintCancel As Boolean = False

    Public sw文字列 As New Stopwatch
    Public sw図形 As New Stopwatch
    Public sw高さと幅の取得 As New Stopwatch
    Public swページの作成 As New Stopwatch
    Public swページのNew処理 As New Stopwatch
    Public swページの変換処理 As New Stopwatch
    Public swページのRun As New Stopwatch
    Public swページの追加 As New Stopwatch

    ''' <summary>A4 in the given direction: sets the document's paper and the printable area (5 mm kept free on each side).</summary>
    Public Sub InitPrintInfo(doc As GrapeCity.ActiveReports.Document.SectionDocument, 方向 As AR_en.印刷_方向, プリンタ名 As String)
        Dim isLandscape As Boolean = (方向 = AR_en.印刷_方向.横)
        doc.Printer.PaperKind = PaperKind.A4
        doc.Printer.Landscape = isLandscape
        If プリンタ名 <> "" Then doc.Printer.PrinterSettings.PrinterName = プリンタ名
        If isLandscape Then
            PrintableSize = New Rectangle(0, 0, 2970 - 100, 2100 - 100)
        Else
            PrintableSize = New Rectangle(0, 0, 2100 - 100, 2970 - 100)
        End If
    End Sub

    ''' <summary>Builds the pages from PrintDataListOfList, runs the report and hands its document to the preview.</summary>
    Public Sub PrintMain_ActiveReports(form As d印刷プレビュー_base, インジケータ表示 As Boolean)
        IsPrintCancel = False
        If PrintDataListOfList Is Nothing Then Exit Sub

        Dim Fm印刷インジケータ As d印刷インジケータ_base = Nothing
        If インジケータ表示 Then
            Fm印刷インジケータ = New d印刷インジケータ_base
            With Fm印刷インジケータ
                .StartPosition = FormStartPosition.CenterScreen
                AddHandler .btnキャンセル.Click, Sub() IsPrintCancel = True
                .タイトル更新("帳票を作成中です・・・")
                .最大値更新(PrintDataListOfList.Count, 0)
                .Show()
            End With
        End If

        Dim isLandscape As Boolean = (form.印刷方向 = AR_en.印刷_方向.横)
        swページのNew処理.Start()
        Dim rpt As New rpt印刷プレビュー変換(PaperKind.A4, isLandscape)
        swページのNew処理.Stop()

        swページの作成.Start()
        For pageNo As Integer = 1 To PrintDataListOfList.Count
            If IsPrintCancel Then Exit For
            rpt.ページ = pageNo
            swページの変換処理.Start()
            PrintCellAll(rpt, PrintDataListOfList(pageNo - 1))
            swページの変換処理.Stop()
            If Fm印刷インジケータ IsNot Nothing Then Fm印刷インジケータ.現在値更新(-1)
            Application.DoEvents()
        Next
        swページの作成.Stop()

        swページのRun.Start()
        rpt.Run()
        swページのRun.Stop()

        swページの追加.Start()
        InitPrintInfo(rpt.Document, form.印刷方向, "")
        rpt.Document.Name = form.印刷ドキュメント名
        form.Viewer.Document = rpt.Document
        swページの追加.Stop()

        If Fm印刷インジケータ IsNot Nothing Then Fm印刷インジケータ.Dispose()
    End Sub

    ''' <summary>Puts one page's cells on the report: the shape of each cell first, then its text.</summary>
    Private Sub PrintCellAll(rpt As rpt印刷プレビュー変換, cellDataList As List(Of c印刷_Cell))
        Dim BackColor As Color = Color.White
        Dim fontColor As Color = Color.Black
        Dim Is塗りつぶしあり As Boolean
        For Each newCell As c印刷_Cell In cellDataList
            If newCell.noShow Then Continue For
            ' White cells are not filled; a transparent (0,0,0,0) font colour keeps the previous line colour.
            If newCell.BackColor <> Color.White Then
                BackColor = newCell.BackColor
                Is塗りつぶしあり = False
            Else
                Is塗りつぶしあり = True
            End If
            If newCell.FontColor <> Color.FromArgb(0, 0, 0, 0) Then fontColor = newCell.FontColor

            Dim x1 As Integer = PrintableSize.Left + newCell.left
            Dim y1 As Integer = PrintableSize.Top + newCell.top
            Dim thLine As Integer = Math.Max(1, newCell.FrameBold)

            If newCell.AttrHardCopy Then
                If newCell.img_data IsNot Nothing Then
                    Dim w = If(newCell.width = 0 OrElse newCell.height = 0, newCell.img_data.Width, newCell.width)
                    Dim h = If(newCell.width = 0 OrElse newCell.height = 0, newCell.img_data.Height, newCell.height)
                    rpt.DrawImage(newCell.img_data, x1, y1, w, h)
                End If
            ElseIf newCell.AttrLineDot Then
                ' A dotted-line cell draws no shape of its own.
            ElseIf newCell.AttrGraphLine Then
                rpt.draw直線(x1, y1, x1 + newCell.width, y1 + newCell.height, fontColor, thLine)
            ElseIf newCell.AttrLine Then
                ' A negative height draws a rising line.
                Dim Sintop As Integer = 0
                Dim Sinheight As Integer = newCell.height
                If Sinheight < 0 Then
                    Sintop = -Sinheight
                    Sinheight = 0
                End If
                rpt.draw直線(x1, y1 + Sintop, x1 + newCell.width, y1 + Sinheight, fontColor, thLine)
            ElseIf newCell.AttrCircle Then
                rpt.draw円(x1, y1, newCell.width, fontColor, 5)
            ElseIf newCell.AttrCircleFill Then
                rpt.draw円_塗りつぶし(x1, y1, newCell.width, fontColor)
            ElseIf Not newCell.NoFrame Then
                If newCell.FrameOnly Then
                    rpt.draw四角形(x1, y1, x1 + newCell.width, y1 + newCell.height, newCell.FontColor, thLine)
                ElseIf Not Is塗りつぶしあり Then
                    rpt.draw四角形_塗りつぶし(x1, y1, x1 + newCell.width, y1 + newCell.height, Color.Black, BackColor, thLine)
                Else
                    rpt.draw四角形(x1, y1, x1 + newCell.width, y1 + newCell.height, Color.Black, thLine)
                End If
            ElseIf Not Is塗りつぶしあり Then
                rpt.draw四角形_塗りつぶし(x1, y1, x1 + newCell.width, y1 + newCell.height, BackColor, BackColor, 1)
            End If

            If newCell.WithCircle > 0 Then
                rpt.draw円(x1 + CInt(newCell.width / 2) + 2, y1 + CInt(newCell.height / 2), newCell.WithCircle, newCell.FontColor, 5)
            End If

            PrintCell(rpt, newCell, x1, y1)
        Next
    End Sub

    ''' <summary>Writes the cell's one to three text lines, aligned in the cell as its alignment values name.</summary>
    Private Sub PrintCell(rpt As rpt印刷プレビュー変換, cellData As c印刷_Cell, x1 As Integer, y1 As Integer)
        Dim k1 As String = If(cellData.Text1, "")
        Dim k2 As String = If(cellData.Text2, "")
        Dim k3 As String = If(cellData.Text3, "")
        If k1 = "" AndAlso k2 = "" AndAlso k3 = "" Then Exit Sub

        Dim style As FontStyle = FontStyle.Regular
        If cellData.FontBold Then style = style Or FontStyle.Bold
        If cellData.FontItalic Then style = style Or FontStyle.Italic
        Dim newFont As Font
        If String.IsNullOrEmpty(cellData.FontName) OrElse cellData.Fontsize <= 0 Then
            newFont = New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        Else
            newFont = New Font(cellData.FontName, cellData.Fontsize, style)
        End If

        If 0 < cellData.direction Then
            rpt.draw文字列_たて_印刷専用(x1, y1, cellData.width, cellData.height, k1, cellData.FontColor, newFont)
            Exit Sub
        End If

        Dim size As SizeF = rpt.calc文字列_高さと幅(k1, newFont)
        Dim lineHeight As Integer = CInt(Fix(size.Height))
        Dim textHeight As Integer = lineHeight
        If k2 <> "" Then textHeight += lineHeight
        If k3 <> "" Then textHeight += lineHeight

        Dim x As Integer
        Select Case 横位置(cellData.TextAlignH)
            Case HorizontalAlignment.Center
                x = x1 + CInt((cellData.width - size.Width) / 2)
            Case HorizontalAlignment.Right
                x = x1 + cellData.width - CInt(size.Width)
            Case Else
                x = x1 + 2
        End Select
        Dim y As Integer
        Dim v As VerticalAlignment = If(cellData.NoTextalignV, VerticalAlignment.Top, 縦位置(cellData.TextAlignV))
        Select Case v
            Case VerticalAlignment.Top
                y = y1 + 2
            Case VerticalAlignment.Bottom
                y = y1 + cellData.height - textHeight - 1
            Case Else
                y = y1 + CInt(Fix((cellData.height - textHeight) / 2))
        End Select
        x += cellData.AdjTextLeft
        y += cellData.AdjTextTop

        rpt.draw文字列(x, y, k1, cellData.FontColor, newFont)
        If cellData.WithUnderLine > 0 Then
            rpt.draw直線(x, y + lineHeight + 1, x + CInt(size.Width), y + lineHeight + 1, cellData.FontColor, cellData.WithUnderLine)
        End If
        If k2 <> "" Then rpt.draw文字列(x, y + lineHeight + 1, k2, cellData.FontColor, newFont)
        If k3 <> "" Then rpt.draw文字列(x, y + (lineHeight + 1) * 2, k3, cellData.FontColor, newFont)
    End Sub

    ''' <summary>The horizontal alignment an alignment value names (its enum name: 右…/Right, 中央…/真ん中/Center; else left).</summary>
    Friend Function 横位置(value As Object) As HorizontalAlignment
        Dim name As String = If(value Is Nothing, "", value.ToString())
        If name.Contains("右") OrElse name.IndexOf("Right", StringComparison.OrdinalIgnoreCase) >= 0 Then Return HorizontalAlignment.Right
        If name.Contains("中") OrElse name.Contains("真ん中") OrElse name.Contains("センター") OrElse
           name.IndexOf("Center", StringComparison.OrdinalIgnoreCase) >= 0 OrElse name.IndexOf("Mid", StringComparison.OrdinalIgnoreCase) >= 0 Then Return HorizontalAlignment.Center
        Return HorizontalAlignment.Left
    End Function

    Friend Enum VerticalAlignment
        Top
        Middle
        Bottom
    End Enum

    ''' <summary>The vertical alignment an alignment value names (上…/Top, 下…/Bottom/Under; else middle).</summary>
    Friend Function 縦位置(value As Object) As VerticalAlignment
        Dim name As String = If(value Is Nothing, "", value.ToString())
        If name.StartsWith("上") OrElse name.Contains("上寄") OrElse name.Contains("上揃") OrElse name.IndexOf("Top", StringComparison.OrdinalIgnoreCase) >= 0 Then Return VerticalAlignment.Top
        If name.Contains("下") OrElse name.IndexOf("Bottom", StringComparison.OrdinalIgnoreCase) >= 0 OrElse name.IndexOf("Under", StringComparison.OrdinalIgnoreCase) >= 0 Then Return VerticalAlignment.Bottom
        Return VerticalAlignment.Middle
    End Function
End Module
