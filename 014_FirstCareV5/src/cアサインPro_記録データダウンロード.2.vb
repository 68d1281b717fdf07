' Downloads care records from the assignment service in one pass and stores them locally.
' Download記録データ first fetches a token. It then calls GetDownloadResponse for seven record kinds,
' all with the same last-sync query, and deserialises each into its own holder object.
' Upload_Download_記録設定選択項目 runs after the seven downloads. Nothing is written to the database
' until every fetch has returned, so an abort partway leaves local data and the last-sync time
' untouched. A single response object, res, is reused through every step, and its final code is
' what the caller sees.
Imports FclibApiClass
''' <summary>
''' アサインPro連携用データのダウンロード
''' </summary>
Partial Public Class cアサインPro_記録データダウンロード
    Inherits cアサインPro_連携基本

    ''' <summary>
    ''' 記録データのダウンロード
    ''' </summary>
    Public Async Function Download記録データ() As Task(Of cデータ_アサインPro_レスポンスDL)

        ' The query sends the stored last-sync time, so only records changed since then are
        ' requested; the same string is reused for every download below.
        Dim param As String = "?pLastTimeSync=" & アサインPro_ダウンロード日時

        Dim alldataFC As cデータ_アサインPro_レスポンス
        Dim strTokenKey As String
        Dim res As New cデータ_アサインPro_レスポンスDL

        Try
            ''' トークンキー取得
            alldataFC = New cデータ_アサインPro_レスポンス()
            alldataFC = Await Me.GetResponse(My.MySettings.Default.GetTokenKeyFromFC, alldataFC, Nothing, Nothing)
            strTokenKey = alldataFC.data("value")
            ' If the token call fails, the method ends at once, with that call's code and message
            ' copied into the download response.
            If alldataFC.errorCode <> resultEnum.OK Then
                res.errorCode = alldataFC.errorCode
                res.errorMsg = alldataFC.errorMsg
                Return res

            End If

            ''' 経過記録データ取得
            res = Await Me.GetDownloadResponse(My.MySettings.Default.DownloadRCElapsedRecords, res, param, strTokenKey)

            ' Each block below follows the same pattern. An OK result is deserialised into a list
            ' that is held in memory and saved only later. WebApiErr or ServerConnectErr return at
            ' once. Any other non-OK code falls through, leaving that list empty and moving on to
            ' the next download.
            Dim res経過記録 As New cデータ_アサインPro_記録データ_経過記録
            ''' デシリアライズ ※日時項目比較用データ取得
            If res.errorCode = resultEnum.OK Then
                res経過記録.GetJsonToList(Of cデータ_アサインPro_記録データ_経過記録)(res.data, res経過記録.経過記録リスト)
            ElseIf res.errorCode = resultEnum.WebApiErr Or
                res.errorCode = resultEnum.ServerConnectErr Then
                Return res
            End If

            ''' チェックイン・チェックアウト記録データ取得
            res = Await Me.GetDownloadResponse(My.MySettings.Default.DownloadRCStaffTimelines, res, param, strTokenKey)

            Dim resチェックイン_チェックアウト As New cデータ_アサインPro_記録データ_チェックイン_チェックアウト
            ''' デシリアライズ
            If res.errorCode = resultEnum.OK Then
                resチェックイン_チェックアウト.GetJsonToList(Of cデータ_アサインPro_記録データ_チェックイン_チェックアウト)(res.data, resチェックイン_チェックアウト.チェックインチェックアウトリスト)
            ElseIf res.errorCode = resultEnum.WebApiErr Or
                res.errorCode = resultEnum.ServerConnectErr Then
                Return res
            End If


            ''' 食事・水分摂取記録データ取得
            res = Await Me.GetDownloadResponse(My.MySettings.Default.DownloadRCMealMoistureRecords, res, param, strTokenKey)

            Dim res食事水分摂取記録 As New cデータ_アサインPro_記録データ_食事水分記録
            ''' デシリアライズ
            If res.errorCode = resultEnum.OK Then
                res食事水分摂取記録.GetJsonToList(Of cデータ_アサインPro_記録データ_食事水分記録)(res.data, res食事水分摂取記録.食事水分記録リスト)
            ElseIf res.errorCode = resultEnum.WebApiErr Or
                res.errorCode = resultEnum.ServerConnectErr Then
                Return res
            End If

            ''' 入浴記録データ取得
            res = Await Me.GetDownloadResponse(My.MySettings.Default.DownloadRCBathRecords, res, param, strTokenKey)

            Dim res入浴記録 As New cデータ_アサインPro_記録データ_入浴記録
            ''' デシリアライズ
            If res.errorCode = resultEnum.OK Then
                res入浴記録.GetJsonToList(Of cデータ_アサインPro_記録データ_入浴記録)(res.data, res入浴記録.入浴記録リスト)
            ElseIf res.errorCode = resultEnum.WebApiErr Or
                res.errorCode = resultEnum.ServerConnectErr Then
                Return res
            End If

            ''' 排泄記録データ取得
            res = Await Me.GetDownloadResponse(My.MySettings.Default.DownloadRCExcretionRecords, res, param, strTokenKey)

            Dim res排泄記録 As New cデータ_アサインPro_記録データ_排泄記録
            ''' デシリアライズ
            If res.errorCode = resultEnum.OK Then
                res排泄記録.GetJsonToList(Of cデータ_アサインPro_記録データ_排泄記録)(res.data, res排泄記録.排泄記録リスト)
            ElseIf res.errorCode = resultEnum.WebApiErr Or
                res.errorCode = resultEnum.ServerConnectErr Then
                Return res
            End If

            ''' バイタル記録データ取得
            res = Await Me.GetDownloadResponse(My.MySettings.Default.DownloadRCVitalRecords, res, param, strTokenKey)

            Dim resバイタル記録 As New cデータ_アサインPro_記録データ_バイタル記録
            ''' デシリアライズ
            If res.errorCode = resultEnum.OK Then
                resバイタル記録.GetJsonToList(Of cデータ_アサインPro_記録データ_バイタル記録)(res.data, resバイタル記録.バイタル記録リスト)
            ElseIf res.errorCode = resultEnum.WebApiErr Or
                res.errorCode = resultEnum.ServerConnectErr Then
                Return res
            End If

            ''' 写真記録データ取得
            res = Await Me.GetDownloadResponse(My.MySettings.Default.DownloadPhoto, res, param, strTokenKey)

            ' Photo records use a holder of a different data type, but they are collected and
            ' saved the same way as the six record kinds.
            Dim res写真記録 As New cデータ_アサインPro_写真データ_写真記録
            ''' デシリアライズ
            If res.errorCode = resultEnum.OK Then
                res写真記録.GetJsonToList(Of cデータ_アサインPro_写真データ_写真記録)(res.data, res写真記録.写真データリスト)
            ElseIf res.errorCode = resultEnum.WebApiErr Or
                res.errorCode = resultEnum.ServerConnectErr Then
                Return res
            End If

            ''' 記録設定選択項目レコード
            alldataFC = Await Me.Upload_Download_記録設定選択項目(strTokenKey)
            ' The settings step's code replaces whatever the photo download left in res. From here
            ' the caller sees this step's result, and NoDownloadData still lets the saves below
            ' run.
            res.errorCode = alldataFC.errorCode
            res.errorMsg = alldataFC.errorMsg
            If res.errorCode <> resultEnum.OK And
                res.errorCode <> resultEnum.NoDownloadData Then
                Return res
            End If

            ' A save runs only when its list is non-empty, so kinds that returned no data or a
            ' non-aborting error do not touch the database.
            If res経過記録.経過記録リスト.Count > 0 Then
                res経過記録.Save経過記録リストToDB()
            End If
            If resチェックイン_チェックアウト.チェックインチェックアウトリスト.Count > 0 Then
                resチェックイン_チェックアウト.SaveチェックインチェックアウトリストToDB()
            End If
            If res食事水分摂取記録.食事水分記録リスト.Count > 0 Then
                res食事水分摂取記録.Save食事水分記録リストToDB()
            End If
            If res入浴記録.入浴記録リスト.Count > 0 Then
                res入浴記録.Save入浴記録リストToDB()
            End If
            If res排泄記録.排泄記録リスト.Count > 0 Then
                res排泄記録.Save排泄記録リストToDB()
            End If
            If resバイタル記録.バイタル記録リスト.Count > 0 Then
                resバイタル記録.Saveバイタル記録リストToDB()
            End If
            If res写真記録.写真データリスト.Count > 0 Then
                res写真記録.Save写真データリストToDB()
            End If

            ''' ダウンロード日時更新
            Call UpdateアサインPro_ダウンロード日時()

            ' The call above moves the last-sync time forward only after all seven saves. If any
            ' save throws, control goes to Catch and skips it, so the next run requests the same
            ' period again.
            Return res

        Catch ex As Exception
            ''' 記録エラー
            If res.errorCode = resultEnum.OK Then
                ' An exception replaces the code only while res still reads OK. If a step already
                ' left another code, such as NoDownloadData from the settings step, that code and
                ' message are returned unchanged.
                Me.SetDownloadResponse(8, "内部でエラーが発生しました。" & vbNewLine & ex.Message, res, param, Nothing)
            End If
            Return res

        End Try


    End Function

End Class
