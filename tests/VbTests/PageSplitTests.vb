Imports FirstCareV5
Imports GrapeCity.ActiveReports

''' <summary>
''' Issue 45 (items 2 and 4): a growing row of the plain sheet reports (rpt簡易帳票) taller than its page is split at a
''' line and carried over; 課題整理総括表's print lists the sheet's findings, outlooks and issues.
''' </summary>
Public Class PageSplitTests

    Private Shared Function Texts(p As Document.Section.Page) As List(Of String)
        Return DirectCast(GetType(Document.Section.Page).GetField("Texts", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(p), List(Of String))
    End Function

    <Fact>
    Public Sub PageSplit_AGrowingRowCarriesItsLinesOverThePageBreak()
        ' 60 lines of 46 characters (the 2,831 characters of a sheet), each a little wider than the box: drawn unwrapped.
        Dim lines = Enumerable.Range(1, 60).Select(Function(i) $"{i:00}行目：朝は七時に起床し、洗面と更衣は声かけで自分で行う。昼食後は居間で過ごし、夕方に近所").ToList()
        Dim rpt As New rpt計画書_課題整理総括表(Nothing, New cデータ_計画書_課題整理総括表01_基本 With {.意向 = String.Join(vbCrLf, lines)})
        rpt.Run()
        ' The row's pieces, page by page, hold its 60 lines in order, each once.
        Dim pieces = rpt.Document.Pages.Select(Function(p) Texts(p).FirstOrDefault(Function(t) t.Contains("行目"))).Where(Function(t) t IsNot Nothing).ToList()
        Assert.True(pieces.Count > 1)
        Assert.Equal(lines, String.Join(vbCrLf, pieces).Split({vbCrLf}, StringSplitOptions.None))
        ' Page 1's text runs down to its footer (the last 0.3 inch above it has ink), none below it (left of the page number).
        Dim page = rpt.Document.Pages(0)
        Dim toBitmap = GetType(Document.Section.Page).GetMethod("ToBitmap", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using bmp = DirectCast(toBitmap.Invoke(page, New Object() {50.0F}), Drawing.Bitmap)
            Dim footer = CInt((page.Height - rpt.PageSettings.Margins.Bottom - 0.3F) * 50)
            Dim ink = Function(yy As Integer) Enumerable.Range(CInt((rpt.PageSettings.Margins.Left + 1.9F) * 50), 190).Any(Function(x) bmp.GetPixel(x, yy).GetBrightness() < 0.5)
            Assert.True(Enumerable.Range(footer - 15, 15).Any(ink))
            Assert.False(Enumerable.Range(footer + 1, bmp.Height - footer - 1).Any(ink))
        End Using
    End Sub

    <Fact>
    Public Sub PageSplit_IssueSummaryPrintListsItsFindingsWithTheDefaults()
        Dim sheet As New cデータ_計画書_課題整理総括表01_基本
        sheet.LoadDataDetails(True)
        With sheet.状況事実List.Last()
            .項目 = "趣味：園芸" : .現在 = "支障あり" : .要因1 = True : .要因4 = True : .可能性 = "改善"
        End With
        With sheet.AddNew状況事実(cデータ_計画書_課題整理総括表02_詳細_状況事実.現在_選択肢.自立)
            .項目 = "外出：通院" : .現在 = "見守り" : .可能性 = "維持"
        End With
        sheet.AddNew見通し().内容 = "通院の付き添いで外出を保つ"
        With sheet.AddNew課題() : .内容 = "庭の手入れを続けたい" : .優先順位 = 1 : End With
        Dim rpt As New rpt計画書_課題整理総括表(Nothing, sheet)
        rpt.Run()
        Dim drawn = rpt.Document.Pages.SelectMany(Function(p) Texts(p)).ToList()
        For Each d In sheet.状況事実List
            Assert.Contains(d.項目, drawn)
        Next
        Assert.True(drawn.IndexOf("移動：室内移動") < drawn.IndexOf("趣味：園芸"))
        Assert.Contains("支障あり　①④　改善", drawn)
        Assert.Contains("見守り　維持", drawn)
        Assert.Contains("通院の付き添いで外出を保つ", drawn)
        Assert.Equal(drawn.IndexOf("課題（1）") + 1, drawn.IndexOf("庭の手入れを続けたい"))
    End Sub

End Class
