Imports FirstCareV5

''' <summary>訪問介護 実績 CSV (cCSV_訪問介護実績データ): one line per row, as many fields as the header.</summary>
Public Class VisitCsvTests

    <Fact>
    Public Sub VisitCsv_KeepsTheEmptyLastFieldsOfARow()
        ' A visit with only its first staff member: the columns of the second and third stay empty.
        Dim table As New DataTable
        For Each name In {"開始日", "担当職員1", "担当職員2", "担当職員3"}
            table.Columns.Add(name, GetType(String))
        Next
        table.Rows.Add("2021/06/07", "山田", "", "")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim path = IO.Path.Combine(folder, "訪問介護実績.csv")
        Try
            Call New cCSV_訪問介護実績データ().CSVデータ_書出し(table.Rows.Cast(Of DataRow)().ToList(), folder, path)

            Assert.Equal({"開始日,担当職員1,担当職員2,担当職員3", "2021/06/07,山田,,"}, IO.File.ReadAllLines(path, Text.Encoding.UTF8))
        Finally
            If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        End Try
    End Sub

End Class
