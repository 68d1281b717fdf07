Imports FCLib
Imports FirstCareV5

''' <summary>Assessments and plans (issue 30), on DataLayerTests' database.</summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub Plan_NewAssessmentTakesTheNextNumberAmongItsUsersSheets()
        Dim numbers As New List(Of Integer)
        For i As Integer = 1 To 10
            Dim sheet As New cデータ_簡易アセスメント
            sheet.ClearData()
            sheet.FK_利用者 = "AS1"
            sheet.作成年月日 = New Date(2023, 4, i)
            Assert.True(sheet.SaveData(True))
            numbers.Add(sheet.作成番号)
        Next
        Assert.Equal(Enumerable.Range(1, 10), numbers)

        Dim other As New cデータ_簡易アセスメント
        other.ClearData()
        other.FK_利用者 = "AS2"
        other.SaveData(True)
        Assert.Equal(1, other.作成番号)

        ' As the screen lists them: the user's sheets, newest number first.
        Dim listed = cデータ_基本.MakeList(Of cデータ_簡易アセスメント)(mAdo.TBL_ASESUMENTO, "[FK_利用者] = 'AS1'", "[作成番号] desc")
        Assert.Equal(10, listed(0).作成番号)
        Assert.Equal(New Date(2023, 4, 10), listed(0).作成年月日)
    End Sub

End Class
