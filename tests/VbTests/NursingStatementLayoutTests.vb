Imports FCLib
Imports FirstCareV5
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' 医療保険請求's 訪問看護療養費明細書 (様式第四) as Print様式第四 makes it: rpt訪問看護療養費明細書Base with its R02 sheet from
''' 令和02年04月, rpt訪問看護療養費明細書H30 before.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared Function NursingClaim(user As String, month As Integer) As cデータ_医療_保険請求
        Dim claim As New cデータ_医療_保険請求 With {.FK_利用者 = user, .出力対象年月 = month, .都道府県番号 = "13", .訪問看護ステーションコード = "1234567",
            .保険種類 = "国保", .単独併用 = "1 単独", .保険者番号 = "138016", .記号_番号 = "12-345", .給付割合 = 7, .性別 = "男", .生年月日 = #1/15/1940#,
            .職務上の理由 = "1.職上", .訪問終了の状況 = "1.軽快", .基準告示第２の１に規定する疾病等の有無 = "1.別表7", .主たる傷病名１ = "脳梗塞後遺症",
            .心身の状態 = "右片麻痺あり", .請求金額_保険 = 55550, .一部負担金 = 16665, .備考 = "備考"}
        claim.訪問した住所 = New cデータ_医療_保険請求.住所 With {.都道府県 = "東京都", .市区町村 = "千代田区", .住所_1 = "千代田1-1"}
        claim.訪問日_実施日(3) = "○"
        claim.訪問日_長時間(10) = "長"
        Return claim
    End Function

    ''' <summary>The report's shown controls (values, their headings, the marks shown), the page room they have, and the report.</summary>
    Private Shared Sub AssertOnThePageApart(sheet As SectionReport, room As Drawing.SizeF)
        Dim shown = sheet.Sections.Cast(Of Section)().SelectMany(Function(s) s.Controls.Cast(Of ARControl)()).Where(Function(c) c.Visible).ToList()
        Assert.True(shown.Count > 100)
        For Each c In shown
            Assert.True(c.Width > 0 AndAlso c.Height > 0 AndAlso c.Left >= 0 AndAlso c.Top >= 0 AndAlso c.Left + c.Width <= room.Width AndAlso c.Top + c.Height <= room.Height,
                        c.Name & " off the page at " & c.Bounds.ToString())
        Next
        For i = 0 To shown.Count - 1
            For j = i + 1 To shown.Count - 1
                Dim a = shown(i).Bounds, b = shown(j).Bounds
                Assert.False(a.Left < b.Right - 0.001 AndAlso b.Left < a.Right - 0.001 AndAlso a.Top < b.Bottom - 0.001 AndAlso b.Top < a.Bottom - 0.001,
                             shown(i).Name & " over " & shown(j).Name)
            Next
        Next
    End Sub

    <Fact>
    Public Sub NursingStatement_EachShownValueLiesOnThePageApartFromTheOthers()
        OnOwnDatabase(
            Sub()
                AddUserWithCard("KN000001", "か", "1000000001")
                mCashManager.ReloadCashData(True)
                If mCashManager.m初期値情報 Is Nothing Then mCashManager.m初期値情報 = New cデータ_登録_初期値情報
                Dim settings = fcReport印刷.Get印刷設定(True, True)

                ' From 令和02年04月: the R02 sheet in Base's sub-report, which holds it on Base's page.
                Dim base As New rpt訪問看護療養費明細書Base(NursingClaim("KN000001", 202004), mCashManager.m初期値情報, New c画面_請求_医療保険請求_印刷オプション)
                Dim box = DirectCast(base.Sections("Detail").Controls("SubReport1"), SubReport)
                Dim r02 = box.Report
                BelriTix.c印刷関連.AdjustMargins(base, settings)
                base.Run(False)
                Assert.Equal(1, base.Document.Pages.Count)
                With base.PageSettings
                    Assert.True(box.Left + box.Width <= .PaperWidth - .Margins.Left - .Margins.Right AndAlso box.Top + box.Height <= .PaperHeight - .Margins.Top - .Margins.Bottom)
                End With
                AssertOnThePageApart(r02, New Drawing.SizeF(Math.Min(r02.PrintWidth, box.Width), box.Height))

                ' Before: H30 on its own A4 page, the 訪問日 calendar in its SubReport1.
                Dim h30 As New rpt訪問看護療養費明細書H30(NursingClaim("KN000001", 201904), mCashManager.m初期値情報, False, False, False, True, True, False)
                BelriTix.c印刷関連.AdjustMargins(h30, settings)
                h30.Run(False)
                Assert.Equal(1, h30.Document.Pages.Count)
                With h30.PageSettings
                    Assert.Equal(Drawing.Printing.PaperKind.A4, .PaperKind)
                    AssertOnThePageApart(h30, New Drawing.SizeF(.PaperWidth - .Margins.Left - .Margins.Right, .PaperHeight - .Margins.Top - .Margins.Bottom))
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub NursingStatementDialog_CountsTheSpecialAreaAddressInTheNotesLines()
        ' From 令和02年04月 the notes take 10 lines of their own and hold 34: here 20 lines of free text and the 特地 note.
        Dim notes As New c医療_請求_月単位情報("", 202004) With {.特記事項４_特地 = True, .特別地域訪問看護加算_時間 = "30",
            .特記事項 = String.Join(vbCrLf, Enumerable.Repeat("あ", 20))}
        Dim check = GetType(dlg療養費明細書情報).GetMethod("check療養費明細書_特記事項行数オーバー_R02", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using dlg As New dlg療養費明細書情報
            ' A short address takes one line of 12 characters: 31 lines.
            notes.特記事項４_特地_利用者の住所及び片道時間 = "東京都千代田区"
            Assert.False(CBool(check.Invoke(dlg, {notes})))
            ' A 100-character address takes nine: 39 lines, past the 34.
            notes.特記事項４_特地_利用者の住所及び片道時間 = StrDup(100, "あ")
            Assert.True(CBool(check.Invoke(dlg, {notes})))
        End Using
    End Sub

End Class
