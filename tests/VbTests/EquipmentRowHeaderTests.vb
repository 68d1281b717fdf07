''' <summary>
''' 福祉用具 plan, 選定福祉用具 rows: each caption of the header over the rows (品目, 単位数, 機種（型式）, 選定理由, 利用開始日 …)
''' draws its text (under Mono a line 13 px high is dropped from a padded text area 12 px high: the header was blank).
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub EquipmentRowHeader_DrawsEachCaption()
        Using form As New FirstCareV5.fサービス計画_提供サービス計画書_福祉用具()
            Dim blank As New List(Of String)
            For Each caption In form.tlp選定福祉用具Header.Controls.OfType(Of Label)().Where(Function(l) l.Text <> "")
                Using shot As New Bitmap(caption.Width, caption.Height)
                    caption.DrawToBitmap(shot, New Rectangle(Point.Empty, caption.Size))
                    Dim inked = Enumerable.Range(2, caption.Width - 4).Any(Function(x) Enumerable.Range(2, caption.Height - 4).Any(Function(y) shot.GetPixel(x, y).R < 128))
                    If Not inked Then blank.Add(caption.Text)
                End Using
            Next
            Assert.Empty(blank)
        End Using
    End Sub

End Class
