Imports System.Web.Services.Protocols

''' <summary>
''' The service's answer to one fax request. Success when the request and every SendData in it were
''' accepted (result "0"); otherwise Erros holds each refusal: the result codes by where they stand in
''' the answer, or a SOAP fault's code and text.
''' </summary>
Public Class FaxSendResult

    Private Const Accepted As String = "0"

    Public ReadOnly Property Success As Boolean
    Public ReadOnly Property Erros As New Dictionary(Of String, String)

    Friend Sub New(response As faximoAPIFS.FAXSendResponse)
        If response.result <> Accepted Then Erros.Add("result", response.result)
        For i = 0 To If(response.SendDataResponse?.Length, 0) - 1
            If response.SendDataResponse(i).result <> Accepted Then
                Erros.Add(String.Format("SendDataResponse({0})", i), response.SendDataResponse(i).result)
            End If
        Next
        Success = Erros.Count = 0
    End Sub

    Friend Sub New(fault As SoapException)
        Erros.Add(fault.Code.Name, fault.Message)
    End Sub

End Class
