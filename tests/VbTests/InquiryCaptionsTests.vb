''' <summary>
''' The 居住 問合せ screen (f施設利用管理_問い合わせ, written for the build): each caption stands beside the field it
''' names, first on its row to its right, or, with nothing to its right, directly above it.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub InquiryCaptions_StandBesideTheirFields()
        Using form As New FirstCareV5.f施設利用管理_問い合わせ()
            Dim named As New Dictionary(Of Windows.Forms.Control, Windows.Forms.Control) From {
                {form.lbl受付, form.MyDate2}, {form.lbl受付担当, form.cmb受付担当}, {form.lbl相談者, form.txt相談者氏名},
                {form.lbl本人, form.txt本人氏名}, {form.lbl問合せ区分, form.txt問合せ区分},
                {form.lbl見出し_サービス種類, form.Panel1}, {form.lblサービス種類, form.baseサービス種類}}
            For Each pair In named
                Dim lbl = pair.Key, others = lbl.Parent.Controls.Cast(Of Windows.Forms.Control)().Where(Function(c) c IsNot lbl).ToList()
                Dim beside = others.Where(Function(c) Math.Abs(c.Top - lbl.Top) < lbl.Height AndAlso c.Left >= lbl.Right).OrderBy(Function(c) c.Left).FirstOrDefault()
                Dim below = others.Where(Function(c) c.Top >= lbl.Bottom AndAlso c.Left < lbl.Right AndAlso lbl.Left < c.Right).OrderBy(Function(c) c.Top).FirstOrDefault()
                Assert.False(others.Any(Function(c) c.Bounds.IntersectsWith(lbl.Bounds) AndAlso lbl.Parent.Controls.GetChildIndex(c) < lbl.Parent.Controls.GetChildIndex(lbl)), lbl.Text & " lies under another control")
                Assert.True(If(beside, below) Is pair.Value, lbl.Text & " stands by " & If(beside, below)?.Name & ", not " & pair.Value.Name)
            Next
        End Using
    End Sub
End Class
