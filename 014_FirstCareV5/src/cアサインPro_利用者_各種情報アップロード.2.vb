' Connect sends a fixed sequence of datasets to the remote service, first fetching a token whose
' response's data "value" becomes the key passed with every later request. Each dataset object
' builds a JSON string; if IsNoDataJson reports data, it is posted to an endpoint held in
' My.MySettings through GetResponse. Every result is stored in Me.responseResult, and any non-OK
' errorCode returns at once, so later datasets in the order are not sent. The two photo steps read
' shared key lists on the user and staff basic-info classes after those classes have built their
' JSON. A counter of completed posts decides between a "nothing to upload" result and updating the
' stored upload time.
Option Strict Off
Option Explicit On

''' <summary>
''' 利用者情報、職員情報をアップロードし、アサインProに利用者情報を登録する
''' </summary>
''' <remarks></remarks>
Partial Public Class cアサインPro_利用者_各種情報アップロード
    Inherits cアサインPro_連携基本


    '*******************************************
    '各種情報
    '*******************************************
    'アサインPro 利用者 各種情報アップロード
    '
    '
    Public Async Function Connect(ByVal staffRow As List(Of String), ByVal userRow As List(Of String)) As Task(Of cデータ_アサインPro_レスポンス)
        ' ret_response holds each call's raw result, which is then copied into Me.responseResult;
        ' that field is what gets checked, passed to the next GetResponse call and returned.
        Dim ret_response As cデータ_アサインPro_レスポンス

        Try

            'トークンキーを取得
            ret_response = Await GetResponse(My.MySettings.Default.GetTokenKeyFromFC, Me.responseResult, Nothing, Nothing)
            ' The token response must be kept in Me.responseResult, because its data supplies the
            ' key read below and the same object is handed to every later request.
            Me.responseResult = ret_response
            ' If the token fetch fails, nothing is uploaded and the stored upload time is left
            ' unchanged.
            If Me.responseResult.errorCode <> resultEnum.OK Then
                Return Me.responseResult
            End If

            'アップロードデータの件数(アップロードしない時に利用メッセージを出力するため)
            Dim UploadDataCnt As Integer = 0

            '対象利用者Keyを取得
            Dim _user_key As String = Me.responseResult.data.Item("value")

            'アサインProアップロード実行時間を取得_通常
            Dim _liAssignProUploadTime As DateTime = GetアサインPro_アップロード日時()

            ' The upload time is read once and passed to every builder that takes one, so all
            ' datasets in this run use the same reference time.
            Dim data As New cデータ_アサインPro_利用者基本情報
            ' Only userRow goes into the user JSON; staffRow is used solely for the staff JSON
            ' below.
            Dim _json_text As String = data.Get利用者基本情報(userRow, _liAssignProUploadTime) '利用者基本情報JSON文字列を取得
            If data.IsNoDataJson(_json_text) = False Then

                ret_response = Await GetResponse(My.MySettings.Default.SyncDataMUserPatients, Me.responseResult, _json_text, _user_key)
                Me.responseResult = ret_response
                If Me.responseResult.errorCode <> resultEnum.OK Then
                    Return Me.responseResult
                End If
                ' The counter rises only after a successful post. A dataset that reports no data
                ' is skipped without error and is not counted.
                UploadDataCnt += 1

            End If

            Dim data_staff As New cデータ_アサインPro_職員基本情報
            Dim _staff_json_text As String = data_staff.Get職員基本情報(staffRow, _liAssignProUploadTime) '職員基本情報JSON文字列を取得
            If data_staff.IsNoDataJson(_staff_json_text) = False Then

                ret_response = Await GetResponse(My.MySettings.Default.SyncDataMStaffs, Me.responseResult, _staff_json_text, _user_key)
                Me.responseResult = ret_response
                If Me.responseResult.errorCode <> resultEnum.OK Then
                    Return Me.responseResult
                End If
                UploadDataCnt += 1

            End If


            '写真データの同期
            If cデータ_アサインPro_利用者基本情報.写真データキーList.Count > 0 Then

                ' This step runs only when the user basic-info class's shared photo key list has
                ' entries. User photos and staff photos go to the same SyncDataTBinary endpoint,
                ' but as separate requests.
                Dim data_photo As New cデータ_アサインPro_写真データ
                Dim _photo_json_text As String = data_photo.Get写真データ(cデータ_アサインPro_利用者基本情報.写真データキーList, _liAssignProUploadTime) '写真データ情報JSON文字列を取得
                ' The empty branch means photo keys without usable photo JSON are skipped silently
                ' and are not counted.
                If data_photo.IsNoDataJson(_photo_json_text) = True Then
                    '写真データが存在しない場合等
                Else

                    ret_response = Await GetResponse(My.MySettings.Default.SyncDataTBinary, Me.responseResult, _photo_json_text, _user_key)
                    Me.responseResult = ret_response
                    If Me.responseResult.errorCode <> resultEnum.OK Then
                        Return Me.responseResult
                    End If
                    UploadDataCnt += 1

                End If

            End If


            '職員写真データの同期
            If cデータ_アサインPro_職員基本情報.写真データキーList.Count > 0 Then

                ' The staff photo step mirrors the user one, using the staff class's shared key
                ' list, and runs even if no user photos were sent.
                Dim data_photo As New cデータ_アサインPro_写真データ
                Dim _photo_json_text As String = data_photo.Get写真データ(cデータ_アサインPro_職員基本情報.写真データキーList, _liAssignProUploadTime) '写真データ情報JSON文字列を取得
                If data_photo.IsNoDataJson(_photo_json_text) = True Then
                    '写真データが存在しない場合等
                Else

                    ret_response = Await GetResponse(My.MySettings.Default.SyncDataTBinary, Me.responseResult, _photo_json_text, _user_key)
                    Me.responseResult = ret_response
                    If Me.responseResult.errorCode <> resultEnum.OK Then
                        Return Me.responseResult
                    End If
                    UploadDataCnt += 1

                End If

            End If

            ' The office-info builder takes only the upload time and no row data.
            Dim data_jigyousho As New cデータ_アサインPro_事業所情報
            Dim _jigyousho_json_text As String = data_jigyousho.Get事業所情報(_liAssignProUploadTime) '事業所情報JSON文字列を取得
            If data_jigyousho.IsNoDataJson(_jigyousho_json_text) = False Then

                ret_response = Await GetResponse(My.MySettings.Default.SyncDataMRegisteredInfoServiceProvider, Me.responseResult, _jigyousho_json_text, _user_key)
                Me.responseResult = ret_response
                If Me.responseResult.errorCode <> resultEnum.OK Then
                    Return Me.responseResult
                End If
                UploadDataCnt += 1

            End If

            Dim data_tosha As New cデータ_アサインPro_登録情報_自社
            ' This builder, and the elapsed-record, excretion-icon and simple-mail-group builders
            ' below, take no upload time, unlike the other builders.
            Dim _tosha_json_text As String = data_tosha.Get登録情報_自社() '登録情報 自社JSON文字列を取得
            If data_tosha.IsNoDataJson(_tosha_json_text) = False Then
                'データなし以外は実行
                ret_response = Await GetResponse(My.MySettings.Default.SyncDataMRegisteredInfoOwnCompany, Me.responseResult, _tosha_json_text, _user_key)
                Me.responseResult = ret_response
                If Me.responseResult.errorCode <> resultEnum.OK Then
                    Return Me.responseResult
                End If
                UploadDataCnt += 1
            End If


            Dim data_shokica_settings As New cデータ_アサインPro_設定情報_初期値情報
            Dim _shokica_settings_json_text As String = data_shokica_settings.Get設定情報_初期値情報(_liAssignProUploadTime) '初期値情報JSON文字列を取得
            If data_shokica_settings.IsNoDataJson(_shokica_settings_json_text) = False Then

                ret_response = Await GetResponse(My.MySettings.Default.SyncDataMInitialValueInfo, Me.responseResult, _shokica_settings_json_text, _user_key)
                Me.responseResult = ret_response
                If Me.responseResult.errorCode <> resultEnum.OK Then
                    Return Me.responseResult
                End If
                UploadDataCnt += 1

            End If


            '選択項目(サービス以外分)のアップロード
            ret_response = Await Upload_Download_記録設定選択項目(_user_key)
            ' Upload_Download_記録設定選択項目 makes its own requests with the same key. A non-OK result
            ' from it stops the sequence just like a direct post.
            Me.responseResult = ret_response
            If Me.responseResult.errorCode <> resultEnum.OK Then
                Return Me.responseResult
            End If
            ' The option-item step reports how many uploads it made through UploadDataCnt_選択項目,
            ' which is added here. For example, if only the user info was posted and that field
            ' holds 2, the count becomes 3.
            UploadDataCnt += UploadDataCnt_選択項目


            Dim data_記録設定経過記録 As New cデータ_アサインPro_記録設定_経過記録
            Dim _記録設定経過記録_json_text As String = data_記録設定経過記録.Get記録設定_経過記録() '記録設定_経過記録JSON文字列を取得
            If data_記録設定経過記録.IsNoDataJson(_記録設定経過記録_json_text) = False Then

                ret_response = Await GetResponse(My.MySettings.Default.SyncDataMRecordSettingElapsedRecord, Me.responseResult, _記録設定経過記録_json_text, _user_key)
                Me.responseResult = ret_response
                If Me.responseResult.errorCode <> resultEnum.OK Then
                    Return Me.responseResult
                End If
                UploadDataCnt += 1
            End If

            Dim data_記録設定排泄 As New cデータ_アサインPro_記録設定_排泄アイコン
            Dim _記録設定排泄アイコン_json_text As String = data_記録設定排泄.Get記録設定_排泄アイコン() '記録設定_排泄アイコンJSON文字列を取得
            If data_記録設定排泄.IsNoDataJson(_記録設定排泄アイコン_json_text) = False Then

                ret_response = Await GetResponse(My.MySettings.Default.SyncDataMRecordSettingExcretionIcon, Me.responseResult, _記録設定排泄アイコン_json_text, _user_key)
                Me.responseResult = ret_response
                If Me.responseResult.errorCode <> resultEnum.OK Then
                    Return Me.responseResult
                End If
                UploadDataCnt += 1
            End If


            Dim data_簡易メールGroup As New cデータ_アサインPro_日常業務_簡易メールグループ
            Dim _簡易メールGroup_json_text As String = data_簡易メールGroup.Get日常業務_簡易メールグループ() '簡易メールグループ_json_text文字列を取得
            If data_簡易メールGroup.IsNoDataJson(_簡易メールGroup_json_text) = False Then

                ret_response = Await GetResponse(My.MySettings.Default.SyncDataTDailyBusinessSimpleMailGroup, Me.responseResult, _簡易メールGroup_json_text, _user_key)
                Me.responseResult = ret_response
                If Me.responseResult.errorCode <> resultEnum.OK Then
                    Return Me.responseResult
                End If
                UploadDataCnt += 1
            End If


            Dim data_保険外サービス As New cデータ_アサインPro_保険外マスタ
            Dim _保険外サービス_json_text As String = data_保険外サービス.Get保険外マスタ(_liAssignProUploadTime) '保険外サービスJSON文字列を取得
            If data_保険外サービス.IsNoDataJson(_保険外サービス_json_text) = False Then

                ret_response = Await GetResponse(My.MySettings.Default.SyncDataMOtherServices, Me.responseResult, _保険外サービス_json_text, _user_key)
                Me.responseResult = ret_response
                If Me.responseResult.errorCode <> resultEnum.OK Then
                    Return Me.responseResult
                End If
                UploadDataCnt += 1
            End If

            Dim data_祝祭日 As New cデータ_アサインPro_登録情報_祝祭日
            Dim _祝祭日_json_text As String = data_祝祭日.Get登録情報_祝祭日(_liAssignProUploadTime) '祝祭日JSON文字列を取得
            If data_祝祭日.IsNoDataJson(_祝祭日_json_text) = False Then

                ret_response = Await GetResponse(My.MySettings.Default.SyncDataMHolidayDays, Me.responseResult, _祝祭日_json_text, _user_key)
                Me.responseResult = ret_response
                If Me.responseResult.errorCode <> resultEnum.OK Then
                    Return Me.responseResult
                End If
                UploadDataCnt += 1
            End If

            Dim data_注意事項 As New cデータ_アサインPro_利用者情報_注意事項
            Dim _注意事項_json_text As String = data_注意事項.Get利用者情報_注意事項(_liAssignProUploadTime)
            If data_注意事項.IsNoDataJson(_注意事項_json_text) = False Then

                ' Notice data is the last dataset in the order, so a failure in any earlier step
                ' means it is never sent.
                ret_response = Await GetResponse(My.MySettings.Default.SyncDataTUserInfoNotice, Me.responseResult, _注意事項_json_text, _user_key)
                Me.responseResult = ret_response
                If Me.responseResult.errorCode <> resultEnum.OK Then
                    Return Me.responseResult
                End If
                UploadDataCnt += 1
            End If


            ' When nothing was posted, the response is set to code -1 with a message but still
            ' returned normally, so the caller decides how to show it. The upload time is updated
            ' only when at least one post succeeded. Because failures return early, a run that
            ' stops partway never updates it.
            If UploadDataCnt = 0 Then
                Call SetResponse(-1, "アップロード対象のデータがありません。", Me.responseResult, Nothing, Nothing)
                '正常終了扱いで上位に返す
            Else
                'アサインPro同期 アップロード日時を更新
                Call UpdateアサインPro_アップロード日時()

            End If

            Return Me.responseResult
        Catch ex As Exception
            ' If Me.responseResult already carries a non-OK code when the exception is caught,
            ' that code and message are returned as they are. Otherwise the result becomes code 8
            ' with the exception's message appended.
            If Me.responseResult.errorCode = resultEnum.OK Then
                Call SetResponse(8, "内部でエラーが発生しました。" & vbCrLf & ex.Message, Me.responseResult, Nothing, Nothing)
            End If
            ' The exception path never updates the stored upload time.
            Return Me.responseResult
        End Try
    End Function

End Class
