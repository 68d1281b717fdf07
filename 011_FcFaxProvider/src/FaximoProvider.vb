Imports System.Net
Imports System.Web.Services.Protocols

''' <summary>
''' Sends faxes through the fax service (faximoAPIFS): one doSendRequest per FaxSendParameter, with the
''' account as its Attestation header. The service URL is the setting FcFaxProvider_faximoAPIFS_faximoAPIService
''' (applicationSettings FcFaxProvider.My.MySettings in the host's .config). Requests, answers and
''' exceptions go to LogWriter.
''' </summary>
Public Class FaximoProvider

    Private ReadOnly _userId As String
    Private ReadOnly _encryptedPassword As String

    Private Sub New(userId As String, encryptedPassword As String)
        _userId = userId
        _encryptedPassword = encryptedPassword
    End Sub

    ''' <summary>
    ''' The password comes as the program stores it, encrypted. This part holds no key to decode it, so
    ''' it goes into the Attestation header as it is stored.
    ''' </summary>
    Public Shared Function CreateWithEncryptedPassword(userId As String, encryptedPassword As String) As FaximoProvider
        Return New FaximoProvider(userId, encryptedPassword)
    End Function

    ''' <summary>
    ''' True when the fax service answers at its URL (any HTTP answer counts). Otherwise False, after a
    ''' message when showMessage is set.
    ''' </summary>
    Public Shared Function TestInternetAccesible(Optional showMessage As Boolean = False) As Boolean
        Try
            Dim request = WebRequest.Create(My.MySettings.Default.FcFaxProvider_faximoAPIFS_faximoAPIService)
            request.Timeout = 10000
            request.GetResponse().Close()
            Return True
        Catch ex As WebException When ex.Response IsNot Nothing
            ex.Response.Close()
            Return True
        Catch ex As WebException
            LogWriter.WriteException(ex)
            If showMessage Then
                MessageBox.Show("FAXサービスに接続できません。インターネットへの接続を確認してください。", "FAX送信",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return False
        End Try
    End Function

    Public Function SendFax(param As FaxSendParameter) As FaxSendResult
        Dim request = {param.ToSendData()}
        Using service As New faximoAPIFS.faximoAPIService
            service.AttestationValue = New faximoAPIFS.Attestation With {.userid = _userId, .password = _encryptedPassword}
            LogWriter.WriteInfo("doSendRequest", request)
            Try
                Dim response = service.doSendRequest(request)
                LogWriter.WriteInfo("FAXSendResponse", response)
                Return New FaxSendResult(response)
            Catch ex As SoapException
                LogWriter.WriteException(ex)
                Return New FaxSendResult(ex)
            Catch ex As Exception
                LogWriter.WriteException(ex)
                Throw
            End Try
        End Using
    End Function

End Class
