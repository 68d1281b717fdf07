''' <summary>H30 訪問看護療養費明細書's 精神科 block as Print様式第四 makes it: each fee row on a line of its own.</summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub NursingStatementH30_EachPsychiatricFeeRowOnItsOwnLine()
        OnOwnDatabase(
            Sub()
                AddUserWithCard("KN000001", "か", "1000000001")
                FCLib.mCashManager.ReloadCashData(True)
                If FCLib.mCashManager.m初期値情報 Is Nothing Then FCLib.mCashManager.m初期値情報 = New FirstCareV5.cデータ_登録_初期値情報
                Dim claim = NursingClaim("KN000001", 201904)
                With claim
                    .精神基本療養費Ⅰ_看護師等３日まで_30分以上_単価 = 5550 : .精神基本療養費Ⅰ_看護師等３日まで_30分以上_日数 = 3 : .精神基本療養費Ⅰ_看護師等３日まで_30分以上_合計 = 16650
                    .精神基本療養費Ⅰ_作業療法士３日まで_30分以上_単価 = 5550 : .精神基本療養費Ⅰ_作業療法士３日まで_30分以上_日数 = 2 : .精神基本療養費Ⅰ_作業療法士３日まで_30分以上_合計 = 11100
                    .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_単価 = 5550 : .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_日数 = 1 : .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_合計 = 5550
                End With
                Dim h30 As New FirstCareV5.rpt訪問看護療養費明細書H30(claim, FCLib.mCashManager.m初期値情報, False, False, False, True, True, False)
                BelriTix.c印刷関連.AdjustMargins(h30, FirstCareV5.fcReport印刷.Get印刷設定(True, True))
                h30.Run(False)
                With h30.PageSettings
                    AssertOnThePageApart(h30, New Drawing.SizeF(.PaperWidth - .Margins.Left - .Margins.Right, .PaperHeight - .Margins.Top - .Margins.Bottom))
                End With

                Dim lines = DirectCast(h30.Sections("Detail").Controls("txt精神療養費Ⅰ及びⅢ"), GrapeCity.ActiveReports.SectionReportModel.TextBox).Text.Split({Environment.NewLine}, StringSplitOptions.None)
                Assert.All(Of String)(lines, Sub(line) Assert.EndsWith("円", line))
                Assert.Contains(lines, Function(line) line.StartsWith("(31)") AndAlso line.Contains("5,550円×  3日  16,650円"))
                Assert.Contains(lines, Function(line) line.StartsWith("(32)") AndAlso line.Contains("5,550円×  2日  11,100円"))
                Assert.Contains(lines, Function(line) line.StartsWith("(35)") AndAlso line.Contains("5,550円×  1日   5,550円"))
            End Sub)
    End Sub

End Class
