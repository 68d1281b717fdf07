Imports System.IO
Imports FcFaxProvider
Imports WebStandIn

Public Class FcFaxProviderTests

    Private Shared ReadOnly Server As WebStandInServer

    Shared Sub New()
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Server = New WebStandInServer(CType(free.LocalEndpoint, Net.IPEndPoint).Port, Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
        free.Stop()
        Server.Start()
        ' The proxy's URL setting points at the stand-in. (Under a test host Mono reads application
        ' settings from no .config of the tests, so the value is set on the part's settings here.)
        Dim settings = CType(GetType(FaximoProvider).Assembly.GetType("FcFaxProvider.My.MySettings").
            GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
        settings("FcFaxProvider_faximoAPIFS_faximoAPIService") = Server.BaseUrl & "soapapi-sv/SoapServFS_1220.php"
    End Sub

    ' As 014 builds it (c同報FAX.vb SendByWorker): one PDF, one destination.
    Private Shared Function Parameter(faxNumber As String) As FaxSendParameter
        Dim pdf = Path.GetTempFileName()
        File.WriteAllText(pdf, "%PDF-1.4" & vbLf & "%%EOF")
        Dim param As New FaxSendParameter With {
            .FaxNumbers = {faxNumber}, .Subject = "00120345|同|P001", .UserKey = "00120345",
            .HeaderText = "@d@ @t@  To: @T@  p.@p@", .RetryCount = 3, .ResultMailAddress = ""}
        param.AddFile(pdf, "01_P001.pdf", 1)
        Return param
    End Function

    <Fact>
    Public Sub SendFax_TheServiceKeepsTheFax()
        Dim param = Parameter("03-1234-5678")

        Dim result = FaximoProvider.CreateWithEncryptedPassword("fcuser", "stored").SendFax(param)

        Assert.True(result.Success)
        Dim kept = Server.Store.List("fax").Where(Function(n) n.EndsWith(".xml")).
            Select(Function(n) Text.Encoding.UTF8.GetString(Server.Store.Get("fax", n))).ToList()
        Assert.Contains(kept, Function(x) x.Contains("<sendto>03-1234-5678</sendto>") AndAlso x.Contains("<subject>00120345|同|P001</subject>"))
        param.DeleteFiles()
    End Sub

    <Fact>
    Public Sub SendFax_AnAccountRefused_ReportsTheFault()
        Dim param = Parameter("03-1234-5678")

        Dim result = FaximoProvider.CreateWithEncryptedPassword("fcuser", "").SendFax(param)

        Assert.False(result.Success)
        Assert.Equal("認証に失敗しました。", result.Erros("Client"))
        param.DeleteFiles()
    End Sub

    <Fact>
    Public Sub SendFax_ADestinationRefused_ReportsTheResultCodes()
        Dim param = Parameter("12345")

        Dim result = FaximoProvider.CreateWithEncryptedPassword("fcuser", "stored").SendFax(param)

        Assert.False(result.Success)
        Assert.Equal({"result", "SendDataResponse(0)"}, result.Erros.Keys.ToArray())
        Assert.Equal("101", result.Erros("SendDataResponse(0)"))
        param.DeleteFiles()
    End Sub

End Class
