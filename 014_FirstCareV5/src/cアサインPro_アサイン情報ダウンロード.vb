' Wraps a resident code and assignment data into one payload, posts it as UTF-8 JSON to a fixed
' endpoint, and parses the reply body into a download-response object.
Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json

Public Class cアサインPro_アサイン情報ダウンロード
    Inherits cアサインPro_連携基本

    Public Async Function Downloadアサイン情報(対象年月 As String, アサイン情報 As cデータ_アサインPro_アサイン情報, 利用者コード As String) As Task(Of cデータ_アサインPro_レスポンスDL)

        Dim URL As String = "https://www.mcsp.net/serveic/operation/assideinf"


        Dim 送信データ As New cデータ_アサインPro_アサイン情報_セット

        送信データ.入居者コード = 利用者コード
        送信データ.アサイン = アサイン情報

        Dim postData As New StringContent(JsonConvert.SerializeObject(送信データ), System.Text.Encoding.UTF8, "application/json")
        Dim res As HttpResponseMessage = Await hc.PostAsync(URL, postData)

        ' The body is read by blocking on its task and deserialized whatever the HTTP status.
        Return JsonConvert.DeserializeObject(Of cデータ_アサインPro_レスポンスDL)(res.Content.ReadAsStringAsync().Result)


    End Function
End Class
