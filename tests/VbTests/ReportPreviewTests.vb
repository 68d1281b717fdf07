Imports FCLib
Imports FirstCareV5
Imports GrapeCity.ActiveReports

''' <summary>
''' Issue 38/40 report previews (h56), on DataLayerTests' database: 計画書2 and the evaluation sheet lay out each goal
''' with its services; a monitoring row marks the option its value picks; a text box that does not grow keeps to it.
''' </summary>
Partial Public Class DataLayerTests

    ''' <summary> The texts a run drew on its pages (as the preview's search finds them). </summary>
    Private Shared Function DrawnTexts(rpt As SectionReport) As List(Of String)
        Dim f = GetType(Document.Section.Page).GetField("Texts", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return rpt.Document.Pages.SelectMany(Function(p) DirectCast(f.GetValue(p), List(Of String))).ToList()
    End Function

    ''' <summary> One need with two long-term goals, each with a short-term goal, a support content and a service. </summary>
    Private Shared Function PlanWithTwoGoals() As cデータ_計画書_計画書1
        Dim plan As New cデータ_計画書_計画書1
        Dim need = cデータ_計画書2_詳細01_課題.CreateWithDescendants(1, "U1")
        need.課題 = "歩行が不安定"
        need.AddNewChildWithDescendants()
        For i = 1 To 2
            Dim goal = need.長期目標List(i - 1)
            goal.長期目標 = "長期目標" & i
            Dim st = goal.短期目標List(0)
            st.短期目標 = "短期目標" & i
            st.援助内容List(0).サービス内容 = "サービス内容" & i
            st.援助内容List(0).サービス種別List(0).サービス種別 = "訪問介護" & i
            st.援助内容List(0).サービス種別List(0).頻度 = "週" & i & "回"
        Next
        plan.計画書2_課題List = New List(Of cデータ_計画書2_詳細01_課題) From {need}
        Return plan
    End Function

    <Fact>
    Public Sub Plan2Preview_LaysOutEachGoalWithItsShortTermGoalAndServices()
        Dim rpt As New rpt居宅サービス計画書2(PlanWithTwoGoals())
        rpt.Run()
        Dim texts = DrawnTexts(rpt)
        For Each t In {"長期目標1", "長期目標2", "短期目標2", "サービス内容2", "訪問介護2", "週2回"}
            Assert.Contains(t, texts)
        Next
    End Sub

    <Fact>
    Public Sub EvaluationPreview_LaysOutEachServiceWithItsResult()
        Dim plan = PlanWithTwoGoals()
        Dim sheet As New cデータ_計画書_評価表
        For Each svc In plan.計画書2_課題List.SelectMany(Function(d) d.長期目標List).SelectMany(Function(d) d.短期目標List).SelectMany(Function(d) d.援助内容List).SelectMany(Function(d) d.サービス種別List)
            sheet.詳細List.Add(New cデータ_計画書_評価表_詳細 With {.FK_計画_基準 = svc.FK_計画_基準, .課題_詳細番号 = svc.課題_詳細番号, .長期目標_詳細番号 = svc.長期目標_詳細番号,
                               .短期目標_詳細番号 = svc.短期目標_詳細番号, .援助内容_詳細番号 = svc.援助内容_詳細番号, .サービス種別_詳細番号 = svc.サービス種別_詳細番号, .結果 = "○", .コメント = svc.サービス種別 & "の評価"})
        Next
        plan.Include評価表詳細(sheet)
        Dim rpt As New rpt計画書_評価表(plan, sheet)
        rpt.Run()
        Dim texts = DrawnTexts(rpt)
        For Each t In {"短期目標2", "サービス内容2", "訪問介護2", "訪問介護2の評価"}
            Assert.Contains(t, texts)
        Next
    End Sub

    <Fact>
    Public Sub MonitoringPreview_MarksOnlyTheOptionTheRowPicks()
        Dim row As New cデータ_モニタリング_サービス評価行 With {.サービス評価項目 = "訪問介護", .実施状況 = "計画通り", .満足度_本人 = "2", .満足度_家族 = ""}
        Dim rpt As New rpt_sサービス実施状況({row})
        rpt.Run()
        Assert.Equal(2, DrawnTexts(rpt).Where(Function(t) t = "○").Count())
    End Sub

    <Fact>
    Public Sub ConsentBox_TextThatDoesNotGrowStaysInItsBox()
        ' Two lines in a box one line and a half high: the second stays out, the band below stays blank.
        Dim rpt As New rpt_s居宅サービス居閏_同意欄_同意("上記の内容について交付及び説明を受け同意いたします。")
        rpt.Run()
        Dim toBitmap = GetType(Document.Section.Page).GetMethod("ToBitmap", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using bmp = DirectCast(toBitmap.Invoke(rpt.Document.Pages(0), New Object() {100.0F}), Bitmap)
            Dim top = CInt((rpt.PageSettings.Margins.Top + 0.4) * 100), left = CInt(rpt.PageSettings.Margins.Left * 100)
            For y = top To top + 30
                For x = left To left + 320
                    Assert.True(bmp.GetPixel(x, y).GetBrightness() > 0.5, $"ink at {x},{y}")
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CellPreviewAmount_StaysOnOneLineAtThePdfResolution()
        ' 002's lists draw amounts as labels sized to their text; the PDF draws pages at 200 dpi.
        Dim rpt As New BelriTix.rpt印刷プレビュー変換(Drawing.Printing.PaperKind.A4, False)
        rpt.draw文字列(100, 100, "¥1,105")
        rpt.Run()
        Dim toBitmap = GetType(Document.Section.Page).GetMethod("ToBitmap", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using bmp = DirectCast(toBitmap.Invoke(rpt.Document.Pages(0), New Object() {200.0F}), Bitmap)
            Dim ink = Function(y As Integer) Enumerable.Range(0, 400).Any(Function(x) bmp.GetPixel(x, y).GetBrightness() < 0.5)
            Dim top = Enumerable.Range(0, 400).First(ink)
            ' A 9-point line is under 0.2 inch: nothing from there to where a second line would end.
            Assert.False(Enumerable.Range(top + 40, 40).Any(ink))
        End Using
    End Sub

    <Fact>
    Public Sub HomeCarePlanPreview_FlowsItsOwnFieldsOverPages()
        Dim week As New List(Of cデータ_訪問介護計画書_印刷.cデータ_週間予定表)
        For i = 1 To 40
            week.Add(New cデータ_訪問介護計画書_印刷.cデータ_週間予定表 With {.サービス名称 = "入浴介助" & i, .月 = True})
        Next
        Dim rpt As New rpt訪問介護計画書 With {
            .印刷データ = New cデータ_訪問介護計画書_印刷 With {.週間予定List = week, .特記事項 = "特記", .is特記事項欄出力 = True},
            .印刷データ_Title = New cデータ_Title訪問介護_印刷("訪問介護計画書", "U1", "01", #4/1/2023#, "職員A", 2)}
        rpt.Run()
        Dim texts = DrawnTexts(rpt)
        Assert.True(rpt.Document.Pages.Count > 1)
        Assert.Contains("入浴介助40", texts)
        Assert.DoesNotContain("is特記事項欄出力", texts)
        Assert.True(texts.IndexOf("入浴介助40") < texts.IndexOf("特記"))
    End Sub

    <Fact>
    Public Sub WeeklyPlanPreview_EachDailyActivityBoxIsOneHourHigh()
        ' 48 half-hour entries from 4:00 make 24 boxes of two entries: each reaches the next one's top.
        Dim week As New cデータ_計画書_計画書3 With {.主な日常生活上の活動 = String.Join(vbCr, Enumerable.Range(0, 48).Select(Function(i) "活動" & i))}
        Dim kept = cデータ_計画書_計画書3.計画書_週間リスト
        If kept Is Nothing Then cデータ_計画書_計画書3.計画書_週間リスト = New List(Of c週間DB_計画書)
        Try
            Dim rpt As New rpt週間サービス計画表(New cデータ_計画書_計画書1, week)
            Dim boxes = rpt.Sections.OfType(Of SectionReportModel.Detail)().Single().Controls.OfType(Of SectionReportModel.TextBox)().
                Where(Function(t) t.Text.StartsWith("活動")).OrderBy(Function(t) t.Top).ToList()
            Assert.Equal(24, boxes.Count)
            For i = 0 To boxes.Count - 2
                Assert.Equal(boxes(i + 1).Top - boxes(i).Top, boxes(i).Height, 3)
            Next
        Finally
            cデータ_計画書_計画書3.計画書_週間リスト = kept
        End Try
    End Sub

    <Fact>
    Public Sub CareRecordPrint_RowWithoutImagePrintsNoImage()
        ' A record with a photo, then one without: the second adds no photo to the print.
        Dim photo As Byte()
        Using bmp As New Bitmap(40, 30)
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.Red)
            End Using
            Using ms As New IO.MemoryStream
                bmp.Save(ms, Imaging.ImageFormat.Png)
                photo = ms.ToArray()
            End Using
        End Using
        Dim dbName As String = PropRes.SQL_DbName
        Try
            ' A database of its own, its photos stored as bytes.
            NewDatabase()
            mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)
            mAdo.SetFilestreamMigrationFlag()
            cデータ_バイナリ管理._SharedSaveバイナリ(fc.AdoObj_Upd, "CARERECORDPHOTO", photo)
            Assert.Equal(RedDots(CareRecordPrint({"CARERECORDPHOTO"})), RedDots(CareRecordPrint({"CARERECORDPHOTO", ""})))
        Finally
            PropRes.SQL_DbName = dbName
            fc._AdoObj_CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub OldPlan2Print_RowCutWhereItsGoalPeriodStartsKeepsItsLastGoalLine()
        ' A 31-line need row: the first page takes 30 lines, which end where the long-term goal's period starts.
        Dim row As New cデータ_計画書2_詳細 With {.課題 = "歩行が不安定",
            .長期目標 = String.Join(vbCrLf, Enumerable.Range(1, 29).Select(Function(i) "目標" & i)), .長期目標_期間 = "R5.4～R6.3",
            .サービス内容 = String.Join(vbCrLf, Enumerable.Range(1, 31).Select(Function(i) "内容" & i))}
        Dim plan As New cデータ_計画書_計画書1 With {.計画書2_詳細行データ = {row}}
        Dim rpt As New rpt居宅サービス計画書2_Old(plan)
        rpt.Run()
        Assert.Contains(DrawnTexts(rpt), Function(t) t.Contains("目標29"))
    End Sub

    Private Shared Function CareRecordPrint(images As String()) As SectionReport
        Dim dt As New DataTable
        For Each c In {"記録日時", "分類", "内容", "報告者", "内容_img", "強調表示", "PageBreak"}
            dt.Columns.Add(c)
        Next
        Dim rpt As New rpt_sケア記録表(dt, "記録日時")
        For Each img In images
            rpt._AddRowデータ({"2023/04/03 9:30", "食事", "朝食を全量摂取", "admin", img, "FALSE", "FALSE"})
        Next
        rpt.Run()
        Return rpt
    End Function

    ''' <summary> Pure red dots on a run's pages at 100 dpi. </summary>
    Private Shared Function RedDots(rpt As SectionReport) As Integer
        Dim toBitmap = GetType(Document.Section.Page).GetMethod("ToBitmap", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim n As Integer = 0
        For Each p As Document.Section.Page In rpt.Document.Pages
            Using bmp = DirectCast(toBitmap.Invoke(p, New Object() {100.0F}), Bitmap)
                For y = 0 To bmp.Height - 1
                    For x = 0 To bmp.Width - 1
                        Dim c = bmp.GetPixel(x, y)
                        If c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60 Then n += 1
                    Next
                Next
            End Using
        Next
        Return n
    End Function

End Class
