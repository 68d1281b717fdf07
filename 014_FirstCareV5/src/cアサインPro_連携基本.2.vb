' Sends requests to the remote sync API and keeps the record-setting selection-item master in step
' in both directions. GetResponse and GetDownloadResponse each make one HTTP call, deserialize the
' JSON reply and log it. On any exception they pass an error code to SetResponse or
' SetDownloadResponse and then rethrow. Upload_Download_記録設定選択項目 drives the sync from a stored
' merge flag: it downloads when the flag is "1" and uploads when it is "0" or empty. It downloads
' again if the upload set the flag back to "1".
Imports Newtonsoft.Json
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports log4net

Partial Public Class cアサインPro_連携基本


    ''' <summary>
    ''' Failures surface twice: as the rethrown exception, and as the code handed to SetResponse
    ''' together with res. Callers must handle both.
    ''' </summary>
    Public Async Function GetResponse(ByVal api As String,
                                      ByVal res As cデータ_アサインPro_レスポンス,
                                      ByVal requestBody As String,
                                      ByVal accessToken As String) As Task(Of cデータ_アサインPro_レスポンス)

        'Timeout on HttpClient due to specification
        Using client As New HttpClient()
            ' A new client is made per call, so the timeout and header apply to this request only;
            ' a timeout arrives as TaskCanceledException and is mapped to code 6 below.
            client.Timeout = TimeSpan.FromMilliseconds(My.Settings.AssignPro_Timeout)
            Try

                Dim response As HttpResponseMessage
                ' The token and cloud-code check calls are GETs with the cloud code in the query
                ' string. Every other api is POSTed as a UTF-8 JSON body with the SyncFC token
                ' header.
                If api = My.Settings.GetTokenKeyFromFC Or
                   api = My.Settings.ConfirmCloudCode Then
                    response = Await client.GetAsync(My.Settings.AssignPro_BaseUri & api & "?cloudCode=" & クラウドコード)
                Else
                    Dim content As StringContent = New StringContent(requestBody, Encoding.UTF8, "application/json")
                    client.DefaultRequestHeaders.Add("Authorization", "SyncFC " & accessToken)
                    response = Await client.PostAsync(My.Settings.AssignPro_BaseUri & api, content)
                End If

                ' A 404 is thrown with the marker message "7" so the generic catch can report a
                ' bad API path. It must come before the IsSuccessStatusCode check, which would
                ' turn it into code 8 with the reason phrase.
                If response.StatusCode = HttpStatusCode.NotFound Then
                    Throw New Exception("7") 'APIパスエラー　※ここで返す値は意味を持たないので適当 
                End If

                If Not response.IsSuccessStatusCode Then
                    Throw New Exception(response.ReasonPhrase)
                End If

                Dim resStr As String = Await response.Content.ReadAsStringAsync
                Dim ret As cデータ_アサインPro_レスポンス
                ret = JsonConvert.DeserializeObject(Of cデータ_アサインPro_レスポンス)(resStr)

                ' For the cloud-code check, a data "value" that parses to False means the service
                ' is not joined. Boolean.Parse throws on text other than true/false, and that
                ' throw ends in the generic catch as code 8.
                If api = My.Settings.ConfirmCloudCode AndAlso
                    Boolean.Parse(ret.data("value")) = False Then
                    'cloudCodeが未連携ならエラー
                    SetResponse(9, "アサインProサービスに加入していません。", res, api)
                Else
                    ' Successful replies are logged only when AssignProLog is on; a non-OK
                    ' errorCode is always logged at error level.
                    If AssignProLog AndAlso ret.errorCode = resultEnum.OK Then
                        log.Info("[" & api & "]")
                        ' A VB String compared = Nothing is also true for "", so bodiless GET
                        ' calls log their cloudCode query instead.
                        log.Info("request: " & If(requestBody = Nothing, "cloudCode=" & クラウドコード, requestBody))
                        log.Info("response: (" & ret.errorCode.ToString & ")" & resStr)

                    ElseIf ret.errorCode <> resultEnum.OK Then
                        log.Error("[" & api & "]")
                        log.[Error]("request: " & If(requestBody = Nothing, "cloudCode=" & クラウドコード, requestBody))
                        log.[Error]("response: (" & ret.errorCode.ToString & ")" & resStr)
                    End If
                End If

                Return ret

            Catch ex As HttpRequestException
                SetResponse(4, ex.Message, res, api, requestBody)
                Throw
            Catch ex As IO.IOException
                SetResponse(5, ex.Message, res, api, requestBody)
                Throw

            Catch ex As Threading.Tasks.TaskCanceledException
                SetResponse(6, ex.Message, res, api, requestBody)
                Throw
            Catch ex As Exception
                If ex.Message = "7" Then
                    SetResponse(7, "指定されたURLが正しくありません。", res, api, requestBody)
                Else
                    SetResponse(8, ex.Message, res, api, requestBody)
                End If
                Throw
            End Try
        End Using

    End Function
    ''' <summary>
    ''' Uses the same error-code pattern as GetResponse, but every call is an authenticated GET with
    ''' settingKey appended straight onto the path. NoDownloadData is logged as a normal reply.
    ''' </summary>
    Public Async Function GetDownloadResponse(ByVal api As String,
                                      ByVal res As cデータ_アサインPro_レスポンスDL,
                                      ByVal settingKey As String,
                                      ByVal accessToken As String) As Task(Of cデータ_アサインPro_レスポンスDL)

        'Timeout on HttpClient due to specification
        Using Client As New HttpClient()
            Client.Timeout = TimeSpan.FromMilliseconds(My.Settings.AssignPro_Timeout)
            Try

                Client.DefaultRequestHeaders.Add("Authorization", "SyncFC " & accessToken)
                Dim response = Await Client.GetAsync(My.Settings.AssignPro_BaseUri & api & settingKey)

                Dim resStr As String = Await response.Content.ReadAsStringAsync
                Dim ret As cデータ_アサインPro_レスポンスDL
                ret = JsonConvert.DeserializeObject(Of cデータ_アサインPro_レスポンスDL)(resStr)

                If response.StatusCode = HttpStatusCode.NotFound Then
                    Throw New Exception("7") 'APIパスエラー　※ここで返す値は意味を持たないので適当
                End If

                ' There is no IsSuccessStatusCode check here, so the outcome is read from the
                ' errorCode in the JSON body.
                If ret.errorCode = resultEnum.OK Or ret.errorCode = resultEnum.NoDownloadData Then
                    If AssignProLog Then
                        log.Info("[" & api & "]")
                        log.Info("request: " & settingKey)
                        log.Info("response: (" & ret.errorCode.ToString & ")" & resStr)
                    End If
                Else
                    log.Error("[" & api & "]")
                    log.Error("request: " & settingKey)
                    log.Error("response: (" & ret.errorCode.ToString & ")" & resStr)
                End If

                Return ret

            Catch ex As HttpRequestException
                SetDownloadResponse(4, ex.Message, res, settingKey, api)
                Throw
            Catch ex As IO.IOException
                SetDownloadResponse(5, ex.Message, res, settingKey, api)
                Throw

            Catch ex As Threading.Tasks.TaskCanceledException
                SetDownloadResponse(6, ex.Message, res, settingKey, api)
                Throw
            Catch ex As Exception
                If ex.Message = "7" Then
                    SetDownloadResponse(7, "指定されたURLが正しくありません。", res, settingKey, api)
                Else
                    SetDownloadResponse(8, ex.Message, res, settingKey, api)
                End If
                Throw
            End Try
        End Using

    End Function
    ''' <summary>
    ''' Example with the flag at "1": the first download saves the server list and sets the flag to
    ''' "0". The re-read then sees "0", so local items are uploaded, and an OK reply sets the flag
    ''' to "1". The last read sees "1" and downloads again, leaving "0". With "2", all three steps
    ''' are skipped. Only a download's WebApiErr or ServerConnectErr stops the run early.
    ''' </summary>
    Public Async Function Upload_Download_記録設定選択項目(accessToken As String) As Task(Of cデータ_アサインPro_レスポンス)
        Dim ret As New cデータ_アサインPro_レスポンス
        Dim retDL As New cデータ_アサインPro_レスポンスDL
        Try

            '記録設定選択項目M連携が行われた場合は、APから取得
            If アサインPro_M_記録設定選択項目マージ = "1" Then '{1：マージ未実施,2：マージ済},F1限定：0：マージ対象外
                '記録設定選択項目M連携（Download）は必ず行う
                retDL = Await Download_記録設定選択項目(accessToken, retDL)
                'エラー時（接続や認証エラー）の場合は終了する
                If retDL.errorCode = resultEnum.WebApiErr Or retDL.errorCode = resultEnum.ServerConnectErr Then
                    ret.errorCode = retDL.errorCode
                    ret.errorMsg = retDL.errorMsg
                    Return ret
                End If
            End If

            'マージ済みでない（1:未実施）または、カラムが未設定（F1）
            アサインPro_M_記録設定選択項目マージ = GetアサインPro_M_記録設定選択項目マージ() '{1：マージ未実施,2：マージ済},F1限定：0：マージ対象外

            ' An empty flag is treated like "0", so a flag that was never set still triggers the
            ' first upload.
            If アサインPro_M_記録設定選択項目マージ = "0" OrElse アサインPro_M_記録設定選択項目マージ = "" Then
                '記録設定選択項目M連携（Upload）（初回）
                ret = Await Upload_記録設定選択項目(accessToken, ret)
                If ret.errorCode <> resultEnum.OK Then
                    Return ret
                End If
            End If

            アサインPro_M_記録設定選択項目マージ = GetアサインPro_M_記録設定選択項目マージ()

            '記録設定選択項目M連携が行われた場合は、APから取得（2回目）
            If アサインPro_M_記録設定選択項目マージ = "1" Then
                retDL = Await Download_記録設定選択項目(accessToken, retDL)
                'エラー時（接続や認証エラー）の場合は終了する
                If retDL.errorCode = resultEnum.WebApiErr Or retDL.errorCode = resultEnum.ServerConnectErr Then
                    ret.errorCode = retDL.errorCode
                    ret.errorMsg = retDL.errorMsg
                    Return ret
                End If

            End If

            Return ret

        Catch ex As Exception
            ' Reached when a request method rethrows. A download code other than OK or
            ' NoDownloadData overrides ret's code and message, and InternalErr messages get a
            ' generic prefix.
            If retDL.errorCode <> resultEnum.OK And
               retDL.errorCode <> resultEnum.NoDownloadData Then
                ret.errorCode = retDL.errorCode
                ret.errorMsg = retDL.errorMsg
            End If
            If ret.errorCode = resultEnum.InternalErr Then
                ret.errorMsg = "内部でエラーが発生しました。" & vbNewLine & ret.errorMsg
            End If
            Return ret
        End Try

    End Function

    ''' <summary>
    ''' When the local data serializes to the no-data form, nothing is sent and ret comes back
    ''' unchanged. An OK upload sets the flag to "1", so the caller's next read triggers a download.
    ''' </summary>
    Public Async Function Upload_記録設定選択項目(accessToken As String, ret As cデータ_アサインPro_レスポンス) As Task(Of cデータ_アサインPro_レスポンス)
        Dim data As New cデータ_アサインPro_記録設定_選択項目
        Dim json As String = data.Get記録設定_選択項目()

        If Not data.IsNoDataJson(json) Then
            ret = Await GetResponse(My.Settings.SyncDataMRecordSettingSelectItem, ret, json, accessToken)

            If ret.errorCode = resultEnum.OK Then
                UpdateアサインPro_M_記録設定選択項目マージ("1")
                UploadDataCnt_選択項目 = 1
            End If
        End If

        Return ret

    End Function

    Public Async Function Download_記録設定選択項目(accessToken As String, ret As cデータ_アサインPro_レスポンスDL) As Task(Of cデータ_アサインPro_レスポンスDL)
        Dim dl As New cデータ_アサインPro_記録設定_選択項目_DL

        ret = Await GetDownloadResponse(My.Settings.DownloadMRecordSettingSelectItem, ret, "", accessToken)

        If ret.errorCode = resultEnum.OK Or
           ret.errorCode = resultEnum.NoDownloadData Then
            If ret.errorCode = resultEnum.OK Then
                dl.GetJsonToList(ret.data, dl.選択項目リスト)

                If dl.選択項目リスト.Count > 0 Then
                    dl.Save選択項目リストToDB()
                End If
            End If
            ' This runs for NoDownloadData too, so an empty download still sets the flag to "0";
            ' any other code leaves the flag as it was.
            UpdateアサインPro_M_記録設定選択項目マージ("0")
        End If

        Return ret

    End Function

End Class
