''' <summary>
''' 訪問看護記録書Ⅰ on a new database (its M_初期値情報 holds no vital ranges): the screen opens, its 体温 list running
''' over the range the cache gives, and its head carries the 新規 and 保存 the screen's base wires by their Tags, a page
''' bar shown whole and the switch to the face sheet.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub NursingRecordOne_OpensOnANewDatabaseWithItsNewAndSaveButtons()
        OnNursingScreen(Function() New FirstCareV5.c提供サービス計画書_訪問看護記録書Ⅰ(),
            Sub(f)
                Dim form = CType(f, FirstCareV5.f提供サービス計画書_訪問看護記録書Ⅰ)
                Assert.Equal("42.0", form.cmb体温.Items(0))
                Assert.Equal("34.0", form.cmb体温.Items(form.cmb体温.Items.Count - 1))
                Dim tags = form.Controls.OfType(Of Button)().Select(Function(b) CStr(b.Tag)).ToList()
                Assert.Contains("新規", tags)
                Assert.Contains("保存", tags)
                Dim bar = form.My提供サービス計画書ページ切り替え_訪問看護1
                Assert.True(bar.Width >= bar.Controls(0).Width)
                ' The face sheet is reached by the panel switch: it sits in the head, above the panels.
                Assert.True(form.btnパネル切り替え.Bottom <= form.pnl初回訪問記録_記録書Ⅰ.Top)
            End Sub)
    End Sub

End Class
