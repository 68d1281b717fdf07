Imports System.IO
Imports System.Text
Imports 給付管理票の返戻対応ツール

Public Class ReturnFormProcessorTests

    <Fact>
    Public Sub Iplus_CountsTheRowsAfterTheHeader()
        Dim csv = Path.GetTempFileName()
        File.WriteAllLines(csv, {"1,1,0", "2,2,0", "2,3,0", "3,4,0"}, Encoding.GetEncoding("Shift_JIS"))
        Dim processor As New ReturnFormProcessor With {.filepath = csv}

        Assert.Equal(3, CInt(processor.iplus(0)))
        File.Delete(csv)
    End Sub

End Class
