''' <summary>
''' 訪問看護指示書 and 訪問看護記録書Ⅱ on a new database: the 指示書 form builds (its input parts are the types its
''' designer creates), and the 記録書Ⅱ head carries the 新規/保存 its screen's base wires by Tag, the page bar whole
''' and the record's body below it at a usable size.
''' </summary>
Partial Public Class DataLayerTests

    Private Sub OnNursingScreen(Of T As FirstCareV5.c提供サービス計画_訪問看護Renew_画面_基本Class)(make As Func(Of T), check As Action(Of Form))
        OnOwnDatabase(
            Sub()
                FCLib.mCashManager.ReloadCashData(True)
                FirstCareV5.Run.MinorNo = FCLib.en.タブシート_番号.提供サービス計画書_訪問看護
                If FirstCareV5.Run.利用者リストForm Is Nothing Then FirstCareV5.Run.利用者リストForm = New FirstCareV5.f利用者リスト()
                Dim screen = make()
                Dim form = screen.画面_提供_Form
                Try
                    check(form)
                Finally
                    form.Close()
                    screen.クライアントForm_Nothing()
                    FirstCareV5.Run.クライアントForm = Nothing
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub NursingInstruction_OpensOnANewDatabase()
        OnNursingScreen(Function() New FirstCareV5.c提供サービス計画書_訪問看護指示書(),
            Sub(f) Assert.Contains(CType(f, FirstCareV5.f提供サービス計画書_訪問看護指示書).btn通常指示書, f.Controls.Find("btn通常指示書", True)))
    End Sub

    <Fact>
    Public Sub NursingRecordTwo_HeadHasNewAndSaveAndTheBodyBelowThePageBar()
        OnNursingScreen(Function() New FirstCareV5.c提供サービス計画書_訪問看護記録書Ⅱ(),
            Sub(f)
                Dim form = CType(f, FirstCareV5.f提供サービス計画書_訪問看護記録書Ⅱ)
                Dim tags = form.Controls.OfType(Of Button)().Select(Function(b) CStr(b.Tag)).ToList()
                Assert.Contains("新規", tags)
                Assert.Contains("保存", tags)
                Dim bar = form.My提供サービス計画書ページ切り替え_訪問看護1
                Assert.True(bar.Width >= bar.Controls(0).Width)
                Assert.True(form.My訪問看護記録書Ⅱ_提供S計画.Top >= bar.Bottom AndAlso form.My訪問看護記録書Ⅱ_提供S計画.Height > 400)
            End Sub)
    End Sub

End Class
