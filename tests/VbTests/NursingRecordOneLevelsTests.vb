''' <summary>
''' Issue 63.2: 訪問看護記録書Ⅰ's 寝たきり度 and 認知症 radios keep the level chosen: saved in the record's 寝たきり度 and
''' 認知障害の状況 with the values its 新規 compares against the 指示書 ("B1", "Ⅰ"), and shown again after a reload.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub NursingRecordOne_SavesTheChosenBedriddenLevelAndShowsItAgain()
        Dim screen As FirstCareV5.c提供サービス計画書_訪問看護記録書Ⅰ = Nothing
        OnNursingScreen(Function()
                            screen = New FirstCareV5.c提供サービス計画書_訪問看護記録書Ⅰ()
                            Return screen
                        End Function,
            Sub(f)
                Dim form = CType(f, FirstCareV5.f提供サービス計画書_訪問看護記録書Ⅰ)
                form.rdoB1_寝たきり度.Checked = True
                form.rdoI_認知症.Checked = True
                Assert.True(screen.InvokeScreen2Data())
                Dim data = screen.Getデータ_基本()
                Assert.True(data.SaveData(True))
                form.rdo自立_寝たきり度.Checked = True
                form.rdo自立_認知症.Checked = True
                Assert.True(data.LoadDataBy更新キー(data.更新キー))
                Dim record = CType(data, FirstCareV5.cデータ_提供サービス計画書_訪問看護記録書Ⅰ)
                Assert.Equal({"B1", "Ⅰ"}, {record.寝たきり度, record.認知障害の状況})
                screen.InvokeData2Screen()
                Assert.True(form.rdoB1_寝たきり度.Checked AndAlso form.rdoI_認知症.Checked)
            End Sub)
    End Sub

End Class
