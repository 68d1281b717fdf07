Imports System.IO
Imports FCLib
Imports FCWebAccess

''' <summary>013 reaches the database that 014 made under this computer's name (issue 50).</summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub Schema_ReadsTheDatabaseMadeUnderTheMachineName_WithTheShippedEmptyServer()
        Dim db As String = PropRes.SQL_DbName, ds As String = PropIni.MSEE_ServerName
        Dim file As String = Path.GetTempFileName()
        Dim original = Console.Out
        Try
            ' 014's login names an empty server by the computer name and creates its database there.
            PropIni.MSEE_ServerName = UCase(fc.nネットワーク関係.コンピュータ名())
            PropRes.SQL_DbName = "MACHINE_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
            fc._AdoObj_CloseAll()
            Assert.True(mAdo.MSEE_CreateDataBase(PropRes.SQL_DbName, False))
            mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)

            ' 013 with the shipped ini (ds empty) names the server (local).
            PropIni.MSEE_ServerName = ""
            fc._AdoObj_CloseAll()
            Using output As New StringWriter
                Console.SetOut(output)
                Assert.Equal(0, MainAction.Dispatch({"schema", file}))
                Console.SetOut(original)
                Assert.StartsWith("0000", output.ToString().Trim())
            End Using
            Assert.Contains("CREATE TABLE [dbo].[M_利用者_個人]", IO.File.ReadAllText(file, Text.Encoding.GetEncoding("Shift_JIS")))
        Finally
            Console.SetOut(original)
            PropIni.MSEE_ServerName = ds
            PropRes.SQL_DbName = db
            fc._AdoObj_CloseAll()
        End Try
    End Sub

End Class
