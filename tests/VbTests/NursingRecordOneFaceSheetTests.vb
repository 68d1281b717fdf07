''' <summary>
''' 訪問看護記録書Ⅰ's face sheet as the screen stacks it (its two columns, each from the top): every group lies apart from
''' the others within the panel's width, and each control lies within its group apart from the others; its 医療保険
''' radios keep the 保険種類 and 本人_家族 chosen (the values its 医療被保証 load sets them by) after a save and reload.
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

    <Fact>
    Public Sub NursingRecordOne_SavesTheChosenMedicalInsuranceKindAndInsuredAndShowsThemAgain()
        Dim screen As FirstCareV5.c提供サービス計画書_訪問看護記録書Ⅰ = Nothing
        OnNursingScreen(Function()
                            screen = New FirstCareV5.c提供サービス計画書_訪問看護記録書Ⅰ()
                            Return screen
                        End Function,
            Sub(f)
                Dim form = CType(f, FirstCareV5.f提供サービス計画書_訪問看護記録書Ⅰ)
                form.rdo国保.Checked = True
                form.rdo家族.Checked = True
                form.rdo高齢一.Checked = True
                Assert.False(form.rdo家族.Checked)
                Assert.True(screen.InvokeScreen2Data())
                Dim data = screen.Getデータ_基本()
                Assert.True(data.SaveData(True))
                form.rdo社保.Checked = True
                form.rdo本人.Checked = True
                Assert.True(data.LoadDataBy更新キー(data.更新キー))
                Dim record = CType(data, FirstCareV5.cデータ_提供サービス計画書_訪問看護記録書Ⅰ)
                Assert.Equal({"国保", "高齢"}, {record.医療_保険種類, record.医療_本人_家族})
                screen.InvokeData2Screen()
                Assert.True(form.rdo国保.Checked AndAlso form.rdo高齢一.Checked AndAlso Not form.rdo本人.Checked)
            End Sub)
    End Sub

End Class
