Imports System.IO

''' <summary>
''' One fax request: the files to send (each a PDF with its name and page count) and the fields of the
''' service's SendData. The files are the caller's temp files; DeleteFiles removes them after sending.
''' </summary>
Public Class FaxSendParameter

    Public Class FaxFile
        Public Property Path As String
        Public Property Name As String
        Public Property Pages As Integer
    End Class

    Public ReadOnly Property Files As New List(Of FaxFile)
    Public Property FaxNumbers As String()
    Public Property Subject As String
    Public Property UserKey As String
    Public Property HeaderText As String
    Public Property RetryCount As Integer
    Public Property ResultMailAddress As String

    Public Sub AddFile(path As String, name As String, pages As Integer)
        Files.Add(New FaxFile With {.Path = path, .Name = name, .Pages = pages})
    End Sub

    Public Sub DeleteFiles()
        For Each f In Files
            If File.Exists(f.Path) Then File.Delete(f.Path)
        Next
    End Sub

    Friend Function ToSendData() As faximoAPIFS.SendData
        Return New faximoAPIFS.SendData With {
            .sendto = FaxNumbers,
            .userkey = UserKey,
            .headerinfo = HeaderText,
            .retrynum = RetryCount,
            .retrynumSpecified = True,
            .resaddress = ResultMailAddress,
            .subject = Subject,
            .Attachment = Files.Select(Function(f) New faximoAPIFS.Attachment With {
                .attachmentname = f.Name, .attachmentdata = File.ReadAllBytes(f.Path)}).ToArray()}
    End Function

End Class
