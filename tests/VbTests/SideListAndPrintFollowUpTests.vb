Imports FCLib
Imports FirstCareV5

''' <summary>
''' Follow-ups of issues 25, 26 and 29 (h37): a cell set with the alignment names its callers use prints centred or
''' right-aligned.
''' </summary>
Public Class PrintAlignmentTests

    <Fact>
    Public Sub PrintCell_CentresAndRightAlignsByTheNamesItsCallersUse()
        ' A 1000 (tenths of a millimetre) wide cell from 100: dots 39 to 433 on a page of 100 dots an inch.
        Assert.InRange(InkedColumns(en.印刷セル_テキスト印刷位置.中央寄せ).Average(), 206, 266)
        Assert.InRange(InkedColumns(en.印刷セル_テキスト印刷位置.センター).Average(), 206, 266)
        Assert.InRange(InkedColumns(en.印刷セル_テキスト印刷位置.右寄せ).Max(), 420, 434)
        Assert.InRange(InkedColumns(en.印刷セル_テキスト印刷位置.左寄せ).Min(), 39, 45)
    End Sub

    Private Function InkedColumns(ByVal alignH As en.印刷セル_テキスト印刷位置) As List(Of Integer)
        Dim cell As New c印刷_Cell With {.left = 100, .top = 300, .width = 1000, .height = 60, .Text1 = "HHHH",
                                          .FontName = "ＭＳ ゴシック", .Fontsize = 10, .TextAlignH = alignH}
        Dim area As Rectangle = m印刷処理.PrintableSize
        Dim inked As New List(Of Integer)
        Using page As New Bitmap(850, 1200)
            page.SetResolution(100, 100)
            Using g As Graphics = Graphics.FromImage(page)
                g.Clear(Color.White)
                g.PageUnit = GraphicsUnit.Display
                m印刷処理.PrintableSize = New Rectangle(0, 0, 2000, 2870)
                Try
                    m印刷処理.printCell(New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 850, 1200), New Rectangle(0, 0, 850, 1200), New Printing.PageSettings()), cell)
                Finally
                    m印刷処理.PrintableSize = area
                End Try
            End Using
            For x As Integer = 0 To page.Width - 1
                For y As Integer = 100 To 160
                    If page.GetPixel(x, y).GetBrightness() < 0.5 Then inked.Add(x) : Exit For
                Next
            Next
        End Using
        Assert.NotEmpty(inked)
        Return inked
    End Function

End Class

''' <summary>
''' On DataLayerTests' database: the office cache takes the columns written in half-width kana; an insurer row of the
''' 保険者リスト is drawn by its module alone.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub OfficeCache_TakesTheColumnsWrittenInHalfWidthKana()
        Dim saved As New cデータ_登録_事業所
        saved.ClearData()
        saved.事業所番号 = "1399999997"
        saved.名称 = "さくらケア"
        saved.名称_ﾌﾘｶﾞﾅ = "さくらけあ"
        saved.詳細_ｻｰﾋﾞｽ計画_特定事業所加算 = "2"
        saved.SaveData(True)

        mCashManager.ReloadCashData(True)
        ' What the office list groups by (さ行) and the care-plan claim reads.
        Dim office = mCashManager.mJigyosyoJoho_V2.Single(Function(j) j.事業所番号 = "1399999997")
        Assert.Equal("さくらけあ", office.名称_フリガナ)
        Assert.Equal("2", office.詳細_サービス計画_特定事業所加算)
    End Sub

    <Fact>
    Public Sub InsurerListRow_IsDrawnByItsModuleAlone()
        Dim insurer As New cデータ_保険者
        insurer.保険者番号 = "131011"
        insurer.保険者名 = "千代田区"
        m保険者リスト.HokensyaList = {insurer}
        Dim isNoDisp As Boolean = False
        Using row As New MyButton With {.Width = 240, .Height = 16}, page As New Bitmap(240, 16), g As Graphics = Graphics.FromImage(page)
            m保険者リスト.Disp行情報(row, 0, g, en.ボタン_表示状態.通常, New cComboData(" ", "K1"), isNoDisp)
        End Using
        ' The list then adds none of the row's own pieces (" 千代田区") over the module's 「131011 千代田区」.
        Assert.True(isNoDisp)
    End Sub

End Class
