''' <summary>
''' 訪問看護記録書Ⅰ's 初回訪問記録 page as the screen stacks it (two columns, each from the top) once lines are typed in
''' 内服薬 and 主訴: every part lies apart from the others within its container; and its 介護の状況 choices (在宅サービス
''' 主介護者, 仕事有り with their boxes) saved with the values its print compares and shown again.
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

    <Fact>
    Public Sub NursingRecordOne_SavesTheCareSituationChoicesAndShowsThemAgain()
        Dim screen As FirstCareV5.c提供サービス計画書_訪問看護記録書Ⅰ = Nothing
        OnNursingScreen(Function()
                            screen = New FirstCareV5.c提供サービス計画書_訪問看護記録書Ⅰ()
                            Return screen
                        End Function,
            Sub(f)
                Dim form = CType(f, FirstCareV5.f提供サービス計画書_訪問看護記録書Ⅰ)
                form.txt在宅サービス_主介護者.Text = "ヘルパー"
                form.txt仕事内容_主介護者.Text = "会社員"
                form.rdo在宅サービス_主介護者.Checked = True
                form.rdo仕事有り.Checked = True
                form.Ttxt主介護者.Text = "日中不在"
                Assert.True(screen.InvokeScreen2Data())
                Dim data = screen.Getデータ_基本()
                Assert.True(data.SaveData(True))
                form.txt在宅サービス_主介護者.Text = ""
                form.txt仕事内容_主介護者.Text = ""
                form.rdo在宅サービス_主介護者.Checked = False
                form.rdo仕事有り.Checked = False
                form.Ttxt主介護者.Text = ""
                Assert.True(data.LoadDataBy更新キー(data.更新キー))
                Dim record = CType(data, FirstCareV5.cデータ_提供サービス計画書_訪問看護記録書Ⅰ)
                Assert.Equal({"在宅サービス", "ヘルパー", "あり", "会社員"}, {record.主介護者, record.主介護者_テキスト, record.主介護者_仕事, record.主介護者_仕事_テキスト})
                screen.InvokeData2Screen()
                Assert.True(form.rdo在宅サービス_主介護者.Checked AndAlso form.rdo仕事有り.Checked)
                Assert.Equal({"ヘルパー", "会社員", "日中不在"}, {form.txt在宅サービス_主介護者.Text, form.txt仕事内容_主介護者.Text, form.Ttxt主介護者.Text})
            End Sub)
    End Sub

End Class
