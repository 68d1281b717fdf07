Option Strict On

Imports System.Net.Sockets
Imports System.Net.Security

Public Class SslStreamCreator

    ''' <summary>
    ''' リモート証明確認イベントを処理します。
    ''' </summary>
    ''' <param name="sender">sender</param>
    ''' <param name="certificate">証明書</param>
    ''' <param name="chain">証明書チェイン</param>
    ''' <param name="sslPolicyErrors">SSL ポリシーエラー</param>
    ''' <param name="e">結果を格納するオブジェクトです。</param>
    Public Event RemoteCertificationValidation(sender As Object, certificate As System.Security.Cryptography.X509Certificates.X509Certificate, chain As System.Security.Cryptography.X509Certificates.X509Chain, sslPolicyErrors As System.Net.Security.SslPolicyErrors, e As RemoteCertificationValidationArgs)

    ''' <summary>
    ''' SslStream を生成します。
    ''' </summary>
    ''' <param name="RemoteHost">接続先です。ホスト名またはIPアドレスを指定します。</param>
    ''' <returns>SslStream</returns>
    Public Function CreateStream(ByVal RemoteHost As String) As SslStream
        ' The port is always 443. RemoteHost is both the address to connect to and the name
        ' the server certificate is checked against.
        Dim client As New TcpClient()
        Try
            client.Connect(RemoteHost, 443)
        Catch ex As SocketException
            ' A connect failure is passed on unchanged; there is no stream yet to release.
            client.Close()
            Throw
        End Try
        Dim callback As New RemoteCertificateValidationCallback(AddressOf ConnectionRemoteCertificateValidationCallback)
        ' The False argument closes the TcpClient stream when tls is disposed; the
        ' failure path below also closes the client itself.
        Dim tls As New SslStream(client.GetStream(), False, callback)
        Try
            ' This runs the validation callback. If IsAccept is still False after the event,
            ' authentication throws and the connection is torn down before the exception is
            ' rethrown.
            tls.AuthenticateAsClient(RemoteHost)
        Catch ex As Exception
            tls.Dispose()
            client.Close()
            Throw
        End Try

        Return tls
    End Function

    ''' <summary>
    ''' リモート証明確認イベント コールバックをテストします。
    ''' </summary>
    ''' <param name="sender">sender</param>
    ''' <param name="certificate">証明書</param>
    ''' <param name="chain">証明書チェイン</param>
    ''' <param name="sslPolicyErrors">SSL ポリシーエラー</param>
    ''' <returns>検証結果</returns>
    Protected Overridable Function ConnectionRemoteCertificateValidationCallback(ByVal sender As Object, ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        ' Each validation builds a new args object that starts with IsAccept False. A handler
        ' must set it True to accept. With several handlers, the last value written wins.
        Dim args As New RemoteCertificationValidationArgs(certificate, chain, sslPolicyErrors)
        RaiseEvent RemoteCertificationValidation(Me, certificate, chain, sslPolicyErrors, args)

        ' イベントに渡された RemoteCertificationEventArgs オブジェクトの IsAccept プロパティを返します。
        Return args.IsAccept
    End Function
End Class

''' <summary>
''' Event data for one certificate check. It carries the certificate, chain and policy errors as
''' received, plus the accept decision the handlers write back.
''' </summary>
Public Class RemoteCertificationValidationArgs
    Inherits EventArgs
    Private _certificate As System.Security.Cryptography.X509Certificates.X509Certificate
    Private _chain As System.Security.Cryptography.X509Certificates.X509Chain
    Private _errors As System.Net.Security.SslPolicyErrors
    Private _isAccept As Boolean = False

    ''' <summary>
    ''' 証明書を取得します。
    ''' </summary>
    Public ReadOnly Property Certificate() As System.Security.Cryptography.X509Certificates.X509Certificate
        Get
            Return _certificate
        End Get
    End Property

    ''' <summary>
    ''' 証明書チェインを取得します。
    ''' </summary>
    Public ReadOnly Property Chain() As System.Security.Cryptography.X509Certificates.X509Chain
        Get
            Return _chain
        End Get
    End Property

    ''' <summary>
    ''' SSL ポリシーエラーを表す SslPolicyErrors 値を取得します。
    ''' </summary>
    Public ReadOnly Property SslPolicyErrors() As System.Net.Security.SslPolicyErrors
        Get
            Return _errors
        End Get
    End Property

    ''' <summary>
    ''' 証明書は有効であることを表す System.Boolean 値を取得または設定します。true の場合証明書は有効です。
    ''' </summary>
    Public Property IsAccept() As Boolean
        Get
            Return _isAccept
        End Get
        Set(ByVal value As Boolean)
            _isAccept = value
        End Set
    End Property

    ''' <summary>
    ''' RemoteCertificationValidationArgs クラスの新しいインスタンスを初期化します。
    ''' </summary>
    ''' <param name="certificate">証明書</param>
    ''' <param name="chain">証明書チェイン</param>
    ''' <param name="errors">SSL ポリシーエラー</param>
    ''' <remarks>証明書の検証結果は false で初期化されます。</remarks>
    Friend Sub New(ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, ByVal errors As System.Net.Security.SslPolicyErrors)
        _certificate = certificate
        _chain = chain
        _errors = errors

        ' デフォルトでは、この証明書は利用できないものとみなされるため、明示的に指定しなければなりません。
        Me.IsAccept = False
    End Sub
End Class
