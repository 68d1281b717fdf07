Imports BelriTix
Imports GrapeCity.ActiveReports

''' <summary>012's reports run on the section-report stand-in: page breaks and the event order they rely on.</summary>
Public Class ReportsTests

    Private Shared Function Table(rows As Integer, Optional breakEvery As Integer = 0) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("氏名")
        If breakEvery > 0 Then dt.Columns.Add("PageBreak")
        For i = 1 To rows
            If breakEvery > 0 Then
                dt.Rows.Add("利用者" & i, If(i Mod breakEvery = 0, "TRUE", "FALSE"))
            Else
                dt.Rows.Add("利用者" & i)
            End If
        Next
        Return dt
    End Function

    Private Shared Function Layout() As c印刷関連.テーブル_レイアウト
        Dim lay As New c印刷関連.テーブル_レイアウト
        lay.列情報_Head.Add(New c印刷関連.テーブル_レイアウト.列情報("氏名", 2.0, , , New Font("ＭＳ ゴシック", 10)))
        lay.列情報_Detail.Add(New c印刷関連.テーブル_レイアウト.列情報("氏名", 2.0, , , New Font("ＭＳ ゴシック", 10)))
        Return lay
    End Function

    <Fact>
    Public Sub TableReport_BreaksPagesWhereTheRowsNoLongerFit()
        ' Letter paper with 1-inch margins leaves 9 inches: 0.3-inch rows, 29 to a page under the header row.
        Dim rpt As New rpt_sテーブル_改ページ時ヘッダ再表示(Table(60), Layout())
        rpt.Run()
        Assert.Equal(3, rpt.Document.Pages.Count)
    End Sub

    <Fact>
    Public Sub TableReport_PageBreakColumnEndsThePageAfterTheMarkedRow()
        Dim rpt As New rpt_sテーブル(Table(10, 3), Layout())
        rpt.Run()
        ' Rows 3, 6 and 9 end a page: 1-3, 4-6, 7-9, 10.
        Assert.Equal(4, rpt.Document.Pages.Count)
    End Sub

    <Fact>
    Public Sub CellReport_MakesOnePagePerPageOfCells()
        ' ReportStart makes the pages, FetchData gives one record per page and PageStart paints each page's controls.
        Dim rpt As New rpt印刷プレビュー変換(Drawing.Printing.PaperKind.A4, False)
        For p = 1 To 3
            rpt.ページ = p
            rpt.draw文字列(100, 100, "ページ" & p)
            rpt.draw四角形(50, 50, 500, 300, Color.Black)
        Next
        rpt.Run()
        Assert.Equal(3, rpt.Document.Pages.Count)
        Assert.True(rpt.Document.Pages(0).Height > rpt.Document.Pages(0).Width)
    End Sub

    <Fact>
    Public Sub PdfExport_WritesTheChosenPagesOnly()
        Dim rpt As New rpt印刷プレビュー変換(Drawing.Printing.PaperKind.A4, True)
        For p = 1 To 3
            rpt.ページ = p
            rpt.draw文字列(100, 100, "ページ" & p)
        Next
        rpt.Run()
        Dim path = IO.Path.GetTempFileName()
        c印刷関連.ExportPagesToPdfFile(rpt.Document, {0, 2}, path)
        Dim pdf = IO.File.ReadAllText(path, System.Text.Encoding.ASCII)
        IO.File.Delete(path)
        Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(pdf, "/Type /Page ").Count)
    End Sub

    <Fact>
    Public Sub TrialMode_StampsThePagesWhenTheReportEnds()
        Dim pdfOf = Function(trial As Boolean) As Byte()
                        c印刷_共通設定.印刷関連_定義 = New c印刷関連_定義 With {.印刷_Is体験版 = trial}
                        Dim rpt As New rpt印刷プレビュー変換(Drawing.Printing.PaperKind.A4, False)
                        rpt.draw文字列(100, 100, "本文")
                        rpt.Run()
                        Dim path = IO.Path.GetTempFileName()
                        c印刷関連.ExportPagesToPdfFile(rpt.Document, {0}, path)
                        Dim bytes = IO.File.ReadAllBytes(path)
                        IO.File.Delete(path)
                        Return bytes
                    End Function
        Try
            Assert.Equal(pdfOf(False), pdfOf(False))
            Assert.NotEqual(pdfOf(False), pdfOf(True))
        Finally
            c印刷_共通設定.印刷関連_定義 = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub AdjustMargins_ShiftsTheContentByTheUsersOffsets()
        Dim rpt As New rpt印刷プレビュー変換(Drawing.Printing.PaperKind.A4, False)
        c印刷関連.AdjustMargins(rpt, New c印刷関連_定義 With {.印刷_A4たて_上位置 = 1, .印刷_A4たて_左位置 = 5})
        Assert.Equal(0.27F, rpt.PageSettings.Margins.Top, 3)
        Assert.Equal(0.1F, rpt.PageSettings.Margins.Bottom, 3)
        Assert.Equal(1.26F, rpt.PageSettings.Margins.Left, 3)
        Assert.Equal(0F, rpt.PageSettings.Margins.Right, 3)
    End Sub

    <Fact>
    Public Sub CanGrowTextBox_PushesTheControlBelowItDown()
        ' A narrow text box with long text grows; the label under it keeps its 0.1-inch gap below it.
        Dim rpt As New SectionReport
        Dim detail As New SectionReportModel.Detail With {.Height = 0.5F}
        Dim tb As New SectionReportModel.TextBox With {.Left = 0, .Top = 0, .Width = 1.0F, .Height = 0.2F, .Text = StrDup(60, "あ")}
        Dim lbl As New SectionReportModel.Label With {.Left = 0, .Top = 0.3F, .Width = 1.0F, .Height = 0.2F, .Text = "下"}
        detail.Controls.Add(tb)
        detail.Controls.Add(lbl)
        rpt.Sections.Add(detail)
        Dim gap As Single = -1
        AddHandler detail.AfterPrint, Sub() gap = lbl.Top - (tb.Top + tb.Height)
        rpt.Run()
        Assert.True(tb.Height > 1.0F)
        Assert.Equal(0.1F, gap, 3)
    End Sub

    <Fact>
    Public Sub SubReport_FlowsOverPagesAndKeepsItsPageBreaks()
        ' The table's rows 3, 6 and 9 end a page (as a report of its own: 4 pages); run inside a detail it does the same.
        Dim rpt As New SectionReport
        Dim detail As New SectionReportModel.Detail With {.Height = 0.2F}
        detail.Controls.Add(New SectionReportModel.SubReport With {.Top = 0.1F, .Width = 2.0F, .Height = 0, .Report = New rpt_sテーブル(Table(10, 3), Layout())})
        rpt.Sections.Add(detail)
        rpt.Run()
        Assert.Equal(4, rpt.Document.Pages.Count)
    End Sub

    <Fact>
    Public Sub PageCountBox_KeepsThePageFooterAtThePageBottom()
        ' A narrow page-count box (n of "1 / n") must not grow the footer up over the body.
        Dim rpt As New SectionReport
        rpt.Sections.Add(New SectionReportModel.Detail With {.Height = 0.2F})
        Dim footer As New SectionReportModel.PageFooter With {.Height = 0.25F}
        footer.Controls.Add(New SectionReportModel.TextBox With {.Width = 0.2F, .Height = 0.2F, .SummaryType = SectionReportModel.SummaryType.PageCount})
        rpt.Sections.Add(footer)
        rpt.Run()
        Assert.Equal(rpt.Document.Pages(0).Height - rpt.PageSettings.Margins.Bottom - 0.25F, footer.CurrentLocation.Y, 3)
    End Sub

    <Fact>
    Public Sub VerticalText_ALongDashThenABracketTurnsBackUprightForTheNextCharacter()
        ' A side button's caption drawn downwards: "ー" and "（" lie on their side, "あ" stands up again.
        Using page As New Bitmap(60, 200), g As Graphics = Graphics.FromImage(page), f As New Font("ＭＳ ゴシック", 9)
            c印刷関連.draw文字列_たて_サイドボタン専用(g, 0, 0, 60, 200, "ー（あ", Color.Black, f)
            Assert.True(g.Transform.IsIdentity)
        End Using
    End Sub

    <Fact>
    Public Sub VerticalText_EndingInALongDashLeavesTheCallersDrawingUpright()
        ' "あー": the last character lies on its side; what the caller draws next must not.
        Using page As New Bitmap(60, 200), g As Graphics = Graphics.FromImage(page), f As New Font("ＭＳ ゴシック", 9)
            c印刷関連.draw文字列_たて_サイドボタン専用(g, 0, 0, 60, 200, "あー", Color.Black, f)
            Assert.True(g.Transform.IsIdentity)
        End Using
    End Sub
End Class
