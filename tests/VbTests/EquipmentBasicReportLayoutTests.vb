Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 59.2, on DataLayerTests' database: the 福祉用具 plan's 基本情報 print (_H30 for edition 2, _H26 for edition 1)
''' as the print makes it: every control it shows lies on the A4 page and over no other, and each ADL choice marks ■ the
''' option the screen saved (its radio's Text) and □ the others; the sheets printed after it leave no blank page.
''' </summary>
Partial Public Class DataLayerTests

    ''' <summary> A plan of the user KYEB01 (born in 昭和), whom the prints read from the cache. </summary>
    Private Shared Function EquipmentPlan() As cデータ_サービス計画_提供サービス計画書_福祉用具
        If mCashManager.Get利用者情報("KYEB01") Is Nothing OrElse mCashManager.Get利用者情報("KYEB01").simei = "" Then
            For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("PK_利用者", "KYEB01")
                rec.SetString("姓", "福祉")
                rec.SetString("名", "花子")
                rec.SetDate("生年月日", #5/10/1940#)
                rec.SetBoolean("有効フラグ", True)
            Next
            mCashManager.ReloadCashData(True)
        End If
        mFirstCare_共通情報.Selected利用者Key = "KYEB01"
        Dim plan As New cデータ_サービス計画_提供サービス計画書_福祉用具
        plan.ClearData()
        plan.作成日 = #4/1/2023#
        Return plan
    End Function

    <Fact>
    Public Sub EquipmentBasicReport_ShowsEachValueInItsOwnPlaceAndMarksTheSavedChoice()
        Dim plan = EquipmentPlan()
        plan.身体状況ADL_寝返り = "一部介助"
        plan.身体状況ADL_座位 = "自分の手で支えればできる"
        plan.身体状況ADL_意思の伝達 = "ときどき伝達できる"
        plan.住環境_エレベーター_有無 = "無"
        Dim opt As New cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション(en.印刷_セキュリティ考慮.なし, True, True, "")
        Try
            For Each rpt As GrapeCity.ActiveReports.SectionReport In {New rptサービス計画_提供サービス計画書_福祉用具_基本情報_H30(plan, opt),
                                                                      New rptサービス計画_提供サービス計画書_福祉用具_基本情報_H26(plan, opt)}
                Dim detail = rpt.Sections.OfType(Of GrapeCity.ActiveReports.SectionReportModel.Detail)().Single()
                ' The code fills the controls named Txt…/Lbl…: all are shown but the eras the birth date does not have.
                Assert.Equal({"Lbl生年月日_和暦年号まる1", "Lbl生年月日_和暦年号まる2", "Txt生年月日"},
                             detail.Controls.Where(Function(c) Not c.Visible AndAlso c.Name Like "[TtLl][xb][tl]*").Select(Function(c) c.Name).OrderBy(Function(n) n))
                AssertOnThePageApart(rpt, New SizeF(rpt.PrintWidth + 0.001!, detail.Height + 0.001!))
                ' The print's margins for both: left 0.73, right 0.23, top 0.25, bottom 0.
                Assert.True(rpt.PrintWidth <= rpt.PageSettings.PaperWidth - 0.96 AndAlso detail.Height <= rpt.PageSettings.PaperHeight - 0.25 AndAlso
                            rpt.PageSettings.PaperHeight > 11.6, "A4 page")
                Dim text = Function(n As String) DirectCast(detail.Controls(n), GrapeCity.ActiveReports.SectionReportModel.Label).Text
                Assert.Equal({"□", "□", "■", "□"}, {1, 2, 3, 4}.Select(Function(i) text("Lbl寝返り" & i)))
                Assert.Equal({"□", "■", "□", "□"}, {1, 2, 3, 4}.Select(Function(i) text("Lbl座位" & i)))
                Assert.Equal({"□", "■", "□", "□"}, {1, 2, 3, 4}.Select(Function(i) text("Lbl意思の伝達" & i)))
                Assert.Equal({"□", "■"}, {text("Lbl住環境_エレベーター_あり"), text("Lbl住環境_エレベーター_なし")})
                Assert.Equal("自分の手で支えればできる", detail.Controls("Lbl座位2").Tag)
                Assert.Equal("昭和", text("Lbl生年月日_和暦年号まる3"))
                rpt.Run()
                Assert.Single(rpt.Document.Pages)
            Next
        Finally
            mFirstCare_共通情報.Selected利用者Key = ""
        End Try
    End Sub

    ''' <summary> The 利用計画 and モニタリング sheets printed after it: one row of goals and equipment, one page each. </summary>
    <Fact>
    Public Sub EquipmentPlanSheets_PrintTheirRowWithNoBlankPage()
        Dim plan = EquipmentPlan()
        plan.課題と目標リスト.List.AddRange(Enumerable.Range(1, 4).Select(Function(i) New cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標))
        plan.選定福祉用具リスト.List.AddRange(Enumerable.Range(1, 8).Select(Function(i) New cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具))
        Dim opt As New cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション(en.印刷_セキュリティ考慮.なし, True, True, "")
        Try
            ' With the print's margins (top, bottom) for each.
            For Each sheet In {Tuple.Create(Of GrapeCity.ActiveReports.SectionReport, Single, Single)(New rptサービス計画_提供サービス計画書_福祉用具_利用計画_H30(plan, opt), 0.38, 0.35),
                               Tuple.Create(Of GrapeCity.ActiveReports.SectionReport, Single, Single)(New rptサービス計画_提供サービス計画書_福祉用具_モニタリング_H30(plan, opt), 0.4, 0.4)}
                sheet.Item1.PageSettings.Margins.Top = sheet.Item2
                sheet.Item1.PageSettings.Margins.Bottom = sheet.Item3
                sheet.Item1.Run()
                Assert.Single(sheet.Item1.Document.Pages)
            Next
        Finally
            mFirstCare_共通情報.Selected利用者Key = ""
        End Try
    End Sub

End Class
