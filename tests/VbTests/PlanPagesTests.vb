Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issues 26.8 and 30.7 (h30): the cell preview draws its page with no printer installed; the 提供サービス計画書
''' 訪問介護計画書 page lists the user's plan, shows it and saves an edit (on DataLayerTests' database).
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub Preview_DrawsItsPageWithNoPrinterInstalled()
        ' As the page view draws a page: the document's page settings, a preview controller, then ページ描画.
        ' Drawing a page through PrintMain leaves IsPreview and Is単位_ミリ changed: put back for the other print tests.
        Dim pages = m印刷処理.PrintDataListOfList, previewing As Boolean = m印刷処理.IsPreview, mm As Boolean = fc.gグラフィック関係_印刷専用.Is単位_ミリ
        Try
            Using preview As d印刷プレビュー = New c印刷プレビュー(en.印刷_方向.縦, "診療情報提供書").dForm
                m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell)) From {
                    New List(Of c印刷_Cell) From {New c印刷_Cell With {.left = 100, .top = 100, .width = 1000, .height = 60, .Text1 = "診療情報提供書", .FontName = "ＭＳ ゴシック", .Fontsize = 10}}}
                m印刷処理.PrintCurPageNo = 0
                Dim doc = preview.PrintDocument1, ps = doc.DefaultPageSettings
                doc.PrintController = New Printing.PreviewPrintController
                Using page As New Bitmap(827, 1169), g As Graphics = Graphics.FromImage(page)
                    g.Clear(Color.White)
                    doc.ページ描画(New Printing.PrintPageEventArgs(g, ps.Bounds, New Rectangle(0, 0, 827, 1169), ps))
                    Assert.Contains(Enumerable.Range(0, 1169).SelectMany(Function(y) {page.GetPixel(413, y), page.GetPixel(200, y)}), Function(c) c.GetBrightness() < 0.5)
                End Using
            End Using
        Finally
            m印刷処理.PrintDataListOfList = pages
            m印刷処理.IsPreview = previewing
            fc.gグラフィック関係_印刷専用.Is単位_ミリ = mm
        End Try
    End Sub

    <Fact>
    Public Sub HomeCarePlanPage_ListsTheUsersPlanAndSavesItsFields()
        ' The plan row a 訪問介護 基本情報 makes beside itself (SetParamaterTo関連データAt新規作成時).
        Dim made As New cデータ_提供サービス計画書_訪問介護計画書
        made.ClearData()
        made.FK_利用者 = "KYHK01"
        made.FK_計画基準 = 7
        made.計画書番号 = 1
        made.作成日 = New Date(2023, 4, 1)
        Assert.True(made.SaveData(True))

        ' As Run.DispatchPage(提供サービス計画書_訪問介護, page 2) opens it, then the screen starts.
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        Run.MinorNo = en.タブシート_番号.提供サービス計画書_訪問介護
        Run.PageNo = 2
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        Dim screen As New c提供サービス計画書_訪問介護計画書()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f提供サービス計画書_訪問介護計画書)
        Try
            ' The user picked in the side list.
            mFirstCare_共通情報.Selected利用者Key = "KYHK01"
            screen.InvokeMakeList()
            Assert.Equal(1, form.cmb計画作成日.Items.Count)
            form.cmb計画作成日.SelectedIndex = 0
            screen.クライアントForm_DataListSelected(form.cmb計画作成日, EventArgs.Empty)
            Assert.Equal(New Date(2023, 4, 1), form.DateS作成日._My日付)

            form.Ttxt援助目標._MyText = "入浴を続けられる"
            form.chk印刷対象_特記事項.Checked = False
            Assert.True(screen.InvokeScreen2Data())
            Assert.True(screen.PropData.SaveData(False))
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try

        Dim saved As New cデータ_提供サービス計画書_訪問介護計画書
        Assert.True(saved.LoadData("", "[FK_計画基準] = 7", ""))
        Assert.Equal("入浴を続けられる", saved.援助目標)
        Assert.False(saved.印刷対象_特記事項)
        Assert.Equal(1, saved.計画書番号)
    End Sub

End Class
