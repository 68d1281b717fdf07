Imports FCLib
Imports FirstCareV5

''' <summary>
''' 居宅療養管理指導's pharmacist sheets (issue 41.2): the 薬学的管理報告書 laid out as the print dialog's 次へ lays it.
''' </summary>
Public Class PharmacistSheetTests

    Shared Sub New()
        PropRes.SQL_DbName = "TEST_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        fc._AdoObj_CloseAll()
        Assert.True(mAdo.MSEE_CreateDataBase(PropRes.SQL_DbName, False))
        mSchema.UpdateSqlSchema(New Global.System.Resources.ResourceManager("FirstCareV5.Resources", Reflection.Assembly.Load("FirstCareV7")).GetString("CreateTable_SQL_V6_居宅版"), Nothing, Nothing)
    End Sub

    <Fact>
    Public Sub Report_LaysItsTextInsideThePage()
        Dim report As New cデータ_居宅療養管理指導計画書_薬学的管理指導報告書 With {.傷病名 = "Hypertension", .訪問時状況 = "Stable at visit"}
        Dim width As Integer = 1600 ' a page's printable width
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        report.PrintKeikakusyo(New cデータ_居宅療養管理指導計画書_基本, width, False)
        ' Each heading's text sits in its 420-wide frame at the left, the body text in the frame right of it.
        Dim cells As List(Of c印刷_Cell) = m印刷処理.PrintDataListOfList(0)
        Assert.InRange(cells.First(Function(c) c.Text1 = "傷病名").left, 0, 419)
        Assert.InRange(cells.First(Function(c) c.Text1 IsNot Nothing AndAlso c.Text1.EndsWith("Hypertension")).left, 420, width - 1)
        Assert.InRange(cells.First(Function(c) c.Text1 IsNot Nothing AndAlso c.Text1.EndsWith("Stable at visit")).left, 420, width - 1)
    End Sub

End Class
