Imports System.IO
Imports FCWebAccess

''' <summary>013's schema command (mMaintenance.DB定義出力) on DataLayerTests' database.</summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub WebAccessSchema_WritesTheTablesWhoseNonKeyColumnsReadTheirKeyFlagAsBlank()
        ' The definition query gives ' ' as the PK flag of a column outside the key (every column here).
        Dim file As String = Path.GetTempFileName()
        Dim original = Console.Out
        Using output As New StringWriter
            Console.SetOut(output)
            Try
                Assert.Equal(0, MainAction.Dispatch({"schema", file}))
            Finally
                Console.SetOut(original)
            End Try
            Assert.StartsWith("0000", output.ToString().Trim())
        End Using
        Assert.Contains("CREATE TABLE [dbo].[T_経過記録]", IO.File.ReadAllText(file, Text.Encoding.GetEncoding("Shift_JIS")))
    End Sub

    <Fact>
    Public Sub WebAccessSchema_WritesABinaryColumnAsVarbinary()
        ' K_アップロード_FS.データ情報 is varbinary(max), not a varchar with no length.
        Assert.Contains("    [データ情報] [varbinary] (max) NULL" & vbCrLf & ")", mMaintenance.DB定義出力())
    End Sub

End Class
