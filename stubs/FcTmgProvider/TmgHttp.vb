' Stand-in for the maker's cloud-link SDK FcTmgProvider / FcTmgModel (outside code, in no part of the suite).
' It holds only the members that 014 FirstCareV5 calls. Every call is a JSON request over HTTP to the TMS link
' service at a base URL on this machine: the host program's appSettings key "FcTmgProvider.BaseUrl"
' (default http://127.0.0.1:18080/tmg/). A base URL whose host is not a loopback address is refused, so the
' stand-in never talks to any other machine. Nothing is answered from here: what comes back is what the service
' sent.
Imports System.Configuration
Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json

Namespace FcTmgProvider

    ''' <summary>Base URL setting and the JSON-over-HTTP calls shared by the link classes.</summary>
    Friend NotInheritable Class TmgHttp

        ''' <summary>appSettings key of the service's base URL.</summary>
        Public Const BaseUrlSetting As String = "FcTmgProvider.BaseUrl"
        Public Const DefaultBaseUrl As String = "http://127.0.0.1:18080/tmg/"

        ' One client for the process, as HttpClient is meant to be used. 100 s is HttpClient's own default.
        Private Shared ReadOnly client As New HttpClient With {.Timeout = TimeSpan.FromSeconds(100)}

        Private Sub New()
        End Sub

        ''' <summary>The base URL, always ending with "/"; throws when it is not an http(s) URL on this machine.</summary>
        Public Shared Function BaseUri() As Uri
            Dim s As String = ConfigurationManager.AppSettings(BaseUrlSetting)
            If String.IsNullOrWhiteSpace(s) Then s = DefaultBaseUrl
            s = s.Trim()
            If Not s.EndsWith("/") Then s &= "/"
            Dim u As Uri = Nothing
            If Not Uri.TryCreate(s, UriKind.Absolute, u) OrElse (u.Scheme <> Uri.UriSchemeHttp AndAlso u.Scheme <> Uri.UriSchemeHttps) Then
                Throw New InvalidOperationException(BaseUrlSetting & " is not an http(s) URL: " & s)
            End If
            If Not u.IsLoopback Then
                Throw New InvalidOperationException(BaseUrlSetting & " must point at this machine (loopback): " & s)
            End If
            Return u
        End Function

        ''' <summary>POSTs body as JSON to path (relative to the base URL) and reads the answer as T.
        ''' Throws on a transport failure, a non-success status without a JSON body, or an empty answer.</summary>
        Public Shared Async Function PostJsonAsync(Of T)(path As String, body As Object) As Task(Of T)
            Dim json As String = JsonConvert.SerializeObject(body)
            Using content As New StringContent(json, Encoding.UTF8, "application/json")
                Using res As HttpResponseMessage = Await client.PostAsync(New Uri(BaseUri(), path), content).ConfigureAwait(False)
                    Return Await ReadAsync(Of T)(res).ConfigureAwait(False)
                End Using
            End Using
        End Function

        ''' <summary>GETs path (relative to the base URL) and reads the answer as T.</summary>
        Public Shared Async Function GetJsonAsync(Of T)(path As String) As Task(Of T)
            Using res As HttpResponseMessage = Await client.GetAsync(New Uri(BaseUri(), path)).ConfigureAwait(False)
                Return Await ReadAsync(Of T)(res).ConfigureAwait(False)
            End Using
        End Function

        ''' <summary>Runs an async call to the end on a pool thread, for the SDK's synchronous members
        ''' (safe to call from the UI thread: nothing resumes on it).</summary>
        Public Shared Function RunSync(Of T)(f As Func(Of Task(Of T))) As T
            Return Task.Run(f).GetAwaiter().GetResult()
        End Function

        Private Shared Async Function ReadAsync(Of T)(res As HttpResponseMessage) As Task(Of T)
            Dim text As String = If(res.Content Is Nothing, "", Await res.Content.ReadAsStringAsync().ConfigureAwait(False))
            Dim result As T = Nothing
            If Not String.IsNullOrWhiteSpace(text) Then
                Try
                    result = JsonConvert.DeserializeObject(Of T)(text)
                Catch ex As JsonException
                    ' A non-JSON answer is reported below with the HTTP status, or as itself on success.
                    If res.IsSuccessStatusCode Then Throw New InvalidOperationException("TMS連携サービスの応答を読み取れませんでした。", ex)
                End Try
            End If
            If result Is Nothing Then
                ' An error page without a JSON body, or an empty answer, carries nothing the caller can read.
                Throw New HttpRequestException(CInt(res.StatusCode).ToString() & " " & res.ReasonPhrase & " (" & res.RequestMessage.RequestUri.ToString() & ")")
            End If
            Return result
        End Function

        ''' <summary>The message of an exception and of its inner ones, for a response_message.</summary>
        Public Shared Function Describe(ex As Exception) As String
            Dim sb As New StringBuilder()
            Dim e As Exception = ex
            While e IsNot Nothing
                If TypeOf e Is AggregateException AndAlso e.InnerException IsNot Nothing Then
                    e = e.InnerException
                    Continue While
                End If
                ' An inner exception often repeats its wrapper's message; each message is given once.
                If Not sb.ToString().Contains(e.Message) Then
                    If sb.Length > 0 Then sb.Append(" / ")
                    sb.Append(e.Message)
                End If
                e = e.InnerException
            End While
            Return sb.ToString()
        End Function
    End Class

End Namespace
