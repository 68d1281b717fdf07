''' <summary>
''' 訪問看護記録書Ⅰ's radio choices are kept: 寝たきり度 and 認知症 (the values its 新規 compares against the 指示書, "B1",
''' "Ⅰ"), the 医療保険 保険種類 and 本人_家族 (one choice across its five radios; 高齢一 stored as 高齢, as its 医療被保証 load
''' sets it), and 介護の状況's 在宅サービス / 仕事有り with their boxes and note, then 家族 / 仕事無し (the values its print
''' compares), saved in the record and shown again after a reload.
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
                form.rdo国保.Checked = True
                form.rdo家族.Checked = True
                form.rdo高齢一.Checked = True
                Assert.False(form.rdo家族.Checked)
                form.txt在宅サービス_主介護者.Text = "ヘルパー"
                form.txt仕事内容_主介護者.Text = "会社員"
                form.rdo在宅サービス_主介護者.Checked = True
                form.rdo仕事有り.Checked = True
                form.Ttxt主介護者.Text = "日中不在"
                Assert.True(screen.InvokeScreen2Data())
                Dim data = screen.Getデータ_基本()
                Assert.True(data.SaveData(True))
                form.rdo自立_寝たきり度.Checked = True
                form.rdo自立_認知症.Checked = True
                form.rdo社保.Checked = True
                form.rdo本人.Checked = True
                form.rdo在宅サービス_主介護者.Checked = False
                form.rdo仕事有り.Checked = False
                form.txt仕事内容_主介護者.Text = ""
                form.Ttxt主介護者.Text = ""
                Assert.True(data.LoadDataBy更新キー(data.更新キー))
                Dim record = CType(data, FirstCareV5.cデータ_提供サービス計画書_訪問看護記録書Ⅰ)
                Assert.Equal({"B1", "Ⅰ", "国保", "高齢", "在宅サービス", "ヘルパー", "あり", "会社員"},
                             {record.寝たきり度, record.認知障害の状況, record.医療_保険種類, record.医療_本人_家族,
                              record.主介護者, record.主介護者_テキスト, record.主介護者_仕事, record.主介護者_仕事_テキスト})
                screen.InvokeData2Screen()
                Assert.True(form.rdoB1_寝たきり度.Checked AndAlso form.rdoI_認知症.Checked)
                Assert.True(form.rdo国保.Checked AndAlso form.rdo高齢一.Checked AndAlso Not form.rdo本人.Checked)
                Assert.True(form.rdo在宅サービス_主介護者.Checked AndAlso form.rdo仕事有り.Checked)
                Assert.Equal({"会社員", "日中不在"}, {form.txt仕事内容_主介護者.Text, form.Ttxt主介護者.Text})
                form.rdo家族_主介護者.Checked = True
                form.rdo仕事無し.Checked = True
                Assert.True(screen.InvokeScreen2Data())
                Assert.True(data.SaveData(True))
                form.rdo友人_主介護者.Checked = True
                form.rdo仕事有り.Checked = True
                Assert.True(data.LoadDataBy更新キー(data.更新キー))
                Assert.Equal({"家族", "なし"}, {record.主介護者, record.主介護者_仕事})
                screen.InvokeData2Screen()
                Assert.True(form.rdo家族_主介護者.Checked AndAlso form.rdo仕事無し.Checked)
            End Sub)
    End Sub

End Class
