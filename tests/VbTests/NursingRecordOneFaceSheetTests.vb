''' <summary>
''' 訪問看護記録書Ⅰ's face sheet as the screen stacks it (its two columns, each from the top): every group lies apart from
''' the others within the panel's width, and each control lies within its group apart from the others.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub NursingRecordOne_FaceSheetGroupsLieApartWithinThePanel()
        OnNursingScreen(Function() New FirstCareV5.c提供サービス計画書_訪問看護記録書Ⅰ(),
            Sub(f)
                Dim form = CType(f, FirstCareV5.f提供サービス計画書_訪問看護記録書Ⅰ)
                form.Ttxt依頼目的.Height += 1
                form.Ttxtフェイスシート_備考.Height += 1
                Dim panel = form.pnlフェイスシート_記録書Ⅰ
                Dim apart = Sub(cs As List(Of Control), width As Integer, height As Integer)
                                For Each c In cs
                                    Assert.True(c.Left >= 0 AndAlso c.Top >= 0 AndAlso c.Right <= width AndAlso c.Bottom <= height, c.Name & " outside at " & c.Bounds.ToString())
                                    Dim over = cs.FirstOrDefault(Function(o) o IsNot c AndAlso o.Bounds.IntersectsWith(c.Bounds))
                                    Assert.True(over Is Nothing, c.Name & " over " & If(over Is Nothing, "", over.Name))
                                Next
                            End Sub
                Dim groups = panel.Controls.OfType(Of GroupBox)().Cast(Of Control)().ToList()
                apart(groups, panel.ClientSize.Width, Integer.MaxValue)
                For Each g In groups
                    apart(g.Controls.Cast(Of Control)().ToList(), g.Width, g.Height)
                Next
                Assert.Contains(form.pnlRadio_本人家族, form.grp医療被保証.Controls.Cast(Of Control)())
            End Sub)
    End Sub

End Class
