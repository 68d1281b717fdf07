''' <summary>
''' 訪問看護記録書Ⅰ's 初回訪問記録 page as the screen stacks it (two columns, each from the top) once lines are typed in
''' 内服薬 and 主訴: every part lies apart from the others within its container.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared Sub AssertChildrenApart(box As Control)
        For Each c As Control In box.Controls
            Assert.True(c.Left >= 0 AndAlso c.Top >= 0 AndAlso c.Right <= box.ClientSize.Width AndAlso (TypeOf box Is ScrollableControl AndAlso DirectCast(box, ScrollableControl).AutoScroll OrElse c.Bottom <= box.ClientSize.Height), c.Name & " outside " & box.Name & " at " & c.Bounds.ToString())
            Dim over = box.Controls.Cast(Of Control)().FirstOrDefault(Function(o) o IsNot c AndAlso o.Bounds.IntersectsWith(c.Bounds))
            Assert.True(over Is Nothing, c.Name & " over " & If(over Is Nothing, "", over.Name))
            If c.HasChildren Then AssertChildrenApart(c)
        Next
    End Sub

    <Fact>
    Public Sub NursingRecordOne_FirstVisitGroupsLieApartAfterLinesTypedInMedicine()
        OnNursingScreen(Function() New FirstCareV5.c提供サービス計画書_訪問看護記録書Ⅰ(),
            Sub(f)
                Dim form = CType(f, FirstCareV5.f提供サービス計画書_訪問看護記録書Ⅰ)
                form.Ttxt内服薬.Text = String.Join(vbCrLf, Enumerable.Repeat("薬", 8))
                AssertChildrenApart(form.pnl初回訪問記録_記録書Ⅰ)
                form.Ttxt主訴.Text = String.Join(vbCrLf, Enumerable.Repeat("訴", 8))
                AssertChildrenApart(form.pnl初回訪問記録_記録書Ⅰ)
            End Sub)
    End Sub

End Class
