Imports FCLib
Imports FirstCareV5

''' <summary>
''' 居宅療養管理指導's 支援向け診療情報提供書 (issue 76): the 認知症 level its screen stores as "Ｍ" is circled on the print.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub ClinicLetter_CirclesTheDementiaLevelMAsTheScreenStoresIt()
        Dim letter As New cデータ_療養管理_支援向け診療情報提供書 With {.日常生活自立度 = "Ｍ"}
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        letter.PrintKeikakusyo(1600) ' a page's printable width
        Dim marks = m印刷処理.PrintDataListOfList.SelectMany(Function(page) page).Where(Function(c) c.Text1 = "Ｍ").ToList()
        Assert.Single(marks)
        Assert.Equal(20, marks(0).WithCircle)
    End Sub

End Class
