Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issues 38 and 41: 課題整理総括表's first sheet, the staff's provided-service test 入居管理 runs, 包括的自立支援's
''' 作成番号 and 照会内容's detail rows (on DataLayerTests' database).
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub IssueSummary_NewSheetNumbersItsFindingsFromOne()
        ' As the screen loads a plan with no sheet yet: the 24 default findings and one blank row.
        Dim sheet As New cデータ_計画書_課題整理総括表01_基本
        sheet.LoadDataDetails(True)
        Assert.Equal(Enumerable.Range(1, 25), sheet.状況事実List.Select(Function(r) r.状況事実_詳細番号))
    End Sub

    <Fact>
    Public Sub LoginStaff_ProvidedServiceTestReadsEveryServiceType()
        ' 簡易アセスメント's 作成者 list asks each staff member, over every en.サービス種類 value.
        Assert.False(New cデータ_ログイン().Is提供サービス担当())
    End Sub

    <Fact>
    Public Sub ComprehensiveSupport_NewAssessmentsAreNumberedPerUser()
        ' As the screen makes its data: the form's items (none for 作成番号) and the base's own fields.
        mFirstCare_共通情報.Selected利用者Key = "KYHK38"
        For i As Integer = 1 To 2
            Dim d As New cデータ_包括的自立支援プログラム_在宅の検討(New List(Of cItemData), c包括的自立支援プログラム_在宅の検討.DB_TBL_NAME)
            d.ClearData()
            d.作成年月日 = New Date(2023, 4, i)
            Assert.True(d.SaveData(True))
        Next
        Dim listed = cデータ_基本.MakeList(Of cデータ_包括的自立支援プログラム_在宅の検討)(c包括的自立支援プログラム_在宅の検討.DB_TBL_NAME, "[FK_利用者] = 'KYHK38'", "[作成番号] desc", "", Nothing)
        Assert.Equal({2, 1}, listed.Select(Function(d) d.作成番号).ToArray())
    End Sub

    <Fact>
    Public Sub Inquiry_KeepsItsDetailRowsInOrder()
        mFirstCare_共通情報.Selected利用者Key = "KYSK41"
        Dim plan As New cデータ_計画書_計画書1
        plan.ClearData()
        plan.FK_利用者 = "KYSK41"
        plan.S計画変更日 = New Date(2023, 4, 1)
        Assert.True(plan.SaveData(True))

        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        Dim screen As New c計画書_照会内容()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f計画書_照会内容)
        Try
            screen.InvokeClearData()
            screen.Invoke新規作成時DataSet(New Date(2023, 4, 10), plan, "", Nothing)
            form.txt照会先1.Text = "主治医"
            form.txt回答内容1.Text = "現状維持で可"
            form.txt照会先2.Text = "訪問看護"
            Assert.True(screen.InvokeScreen2Data())
            Assert.True(screen.PropData.SaveData(True))
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try

        Dim saved As New cデータ_照会内容
        Assert.True(saved.LoadData("", "[FK_利用者] = 'KYSK41'", ""))
        Assert.Equal({1, 2, 3}, saved.詳細行データ.Select(Function(r) r.詳細seq番号).ToArray())
        Assert.Equal({"主治医", "訪問看護", ""}, saved.詳細行データ.Select(Function(r) r.照会先).ToArray())
        Assert.Equal("現状維持で可", saved.詳細行データ(0).回答内容)
    End Sub

End Class
