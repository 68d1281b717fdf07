' Sends weekly and monthly schedule lists to アサインPro in a fixed order: get an authentication
' value, fetch the record setting choices, then post each non-empty list to its own endpoint.
' Every step writes into the shared responseResult. The first non-OK result is returned at once,
' so no later step runs after a failure.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class cアサインPro_予定情報アップロード
    Inherits cアサインPro_連携基本

    ''' <summary>
    ''' Returns OK only when at least one list was posted and every call succeeded. Both lists
    ''' Nothing or empty yields error code -1 with a no-data message.
    ''' </summary>
    Async Function Upload予定情報(週間予定データリスト As List(Of cデータ_アサインPro_週間予定データ), 月間予定データリスト As List(Of cデータ_アサインPro_月間予定データ)) As Task(Of cデータ_アサインPro_レスポンス)

        Try
            ' 認証情報をセット
            responseResult = Await GetResponse(My.MySettings.Default.GetTokenKeyFromFC, responseResult, Nothing, Nothing)

            ' This value from the token call is passed as the last argument of every later
            ' request.
            Dim callDate As String = responseResult.data("value")

            If responseResult.errorCode <> resultEnum.OK Then
                Return responseResult
            End If

            ' 設定選択項目を取得
            responseResult = Await Upload_Download_記録設定選択項目(callDate)

            If responseResult.errorCode <> resultEnum.OK Then
                Return responseResult
            End If

            ' アップロードデータ リクエストボディの作成
            Dim upload週間予定data As New cデータ_アサインPro_週間予定データ
            ' Counts the lists actually posted. For example, weekly with 0 items and monthly
            ' Nothing leaves cnt = 0.
            Dim cnt As Integer = 0
            If 週間予定データリスト IsNot Nothing AndAlso 週間予定データリスト.Count > 0 Then

                ' DeleteExtraItem output is wrapped by SetJsonTop, serialized with Json.NET, then
                ' passed through DecodeCharForJson to form the request body. The monthly block
                ' repeats this with its own type.
                Dim deleteExtra = upload週間予定data.DeleteExtraItem(週間予定データリスト, True)
                Dim bodyStr As String = upload週間予定data.DecodeCharForJson(
                                        JsonConvert.SerializeObject(upload週間予定data.SetJsonTop(deleteExtra)))

                ' アップロード処理
                responseResult = Await GetResponse(My.MySettings.Default.SyncDataTScheduleManagementInHouseWeekly,
                                                responseResult, bodyStr, callDate)

                If responseResult.errorCode <> resultEnum.OK Then
                    Return responseResult
                Else
                    cnt += 1

                End If
            End If

            ' アップロードデータ リクエストボディの作成
            Dim upload月間予定data As New cデータ_アサインPro_月間予定データ
            If 月間予定データリスト IsNot Nothing AndAlso 月間予定データリスト.Count > 0 Then

                Dim deleteExtra = upload月間予定data.DeleteExtraItem(月間予定データリスト, True)
                Dim bodyStr As String = upload月間予定data.DecodeCharForJson(
                                        JsonConvert.SerializeObject(upload月間予定data.SetJsonTop(deleteExtra)))

                ' アップロード処理
                responseResult = Await GetResponse(My.MySettings.Default.SyncDataTScheduleManagementInHouseMonthly,
                                                responseResult, bodyStr, callDate)

                If responseResult.errorCode <> resultEnum.OK Then
                    Return responseResult
                Else
                    cnt += 1

                End If
            End If

            If cnt = 0 Then
                SetResponse(-1, "アップロード対象のデータがありません。", responseResult, Nothing, Nothing)

            End If

            Return responseResult

        Catch ex As Exception
            ' An error code already set by a failed call is kept. Only an exception raised while
            ' the state is still OK is reported, as code 8 with the exception message.
            If responseResult.errorCode = resultEnum.OK Then
                SetResponse(8, "内部でエラーが発生しました。" & vbCrLf & ex.Message, responseResult, Nothing, Nothing)
            End If
            Return responseResult
        End Try
    End Function
End Class
