' Adds the アサインPro entry points to the schedule list screen. Both routines first confirm the
' contract flag and the user's permission, and stop with a message if either check fails. Upload
' then builds the data and opens the upload dialog, while download opens the user information
' registration dialog.
Option Strict On


Imports FirstCareV5.cデータ_アサインPro_月間予定データ.r月間情報


Partial Public Class c予定管理_一覧
    Inherits c一覧表示_基本クラス

#Region "アサインPro連携"

    Public Async Sub アサインProアップロード()
        Dim ErrBody As New cアサインPro_連携基本
        Dim ErrResponse = New cデータ_アサインPro_レスポンス
        Dim is利用範囲 As Boolean = False

        Try
            ' アサインProの契約をしているか
            ErrResponse = Await ErrBody.GetResponse(My.MySettings.Default.ConfirmCloudCode, ErrResponse, Nothing, Nothing)

            ' A contract value that Boolean.Parse cannot read is handled like a failed call.
            is利用範囲 = Boolean.Parse(ErrResponse.data("value"))
        Catch ex As Exception
            MsgBox("アサインPro認証に失敗しました。システム管理者に問い合わせてください。")
            Exit Sub
        End Try

        If is利用範囲 = False Then
            MsgBox("アサインProサービスに加入していません。")
            Exit Sub
        End If

        ' 権限
        If ErrBody.Is権限_アサインPro連携() = False Then
            MsgBox("アサインProデータ連携の権限がありません。")
            Exit Sub
        End If

        Dim fm As New dアサインPro予定情報アップロード

        ' フォームを表示したタイミングでデータを作成する
        Dim uploadData As New cデータ_アップロード
        ' One cデータ_アップロード object is threaded through four calls that alternate True and False,
        ' with each call's result feeding the next.
        uploadData = Makeアップロードdata(uploadData, "", True)
        uploadData = Makeアップロードdata(uploadData, "", False)
        uploadData = Makeアップロードdata(uploadData, "", True)
        uploadData = Makeアップロードdata(uploadData, "", False)

        ' 利用者IDの順、同じ場合は時間の順にソート
        uploadData.list画面表示用データ.Sort(New cソート_アサインPro予定情報アップロード)


        ' The modal dialog receives the sorted data together with Option基準年月.
        fm.ShowDialog(uploadData, Option基準年月)
    End Sub

    Public Async Sub アサインProダウンロード()
        Dim ErrBody As New cアサインPro_連携基本
        Dim ErrResponse = New cデータ_アサインPro_レスポンス
        Dim is利用範囲 As Boolean = False

        Try
            ' アサインProの契約をしているか
            ErrResponse = Await ErrBody.GetResponse(My.MySettings.Default.ConfirmCloudCode, ErrResponse, Nothing, Nothing)

            is利用範囲 = Boolean.Parse(ErrResponse.data("value"))
        Catch ex As Exception
            MsgBox("アサインPro認証に失敗しました。システム管理者に問い合わせてください。")
            Exit Sub
        End Try

        If is利用範囲 = False Then
            MsgBox("アサインProサービスに加入していません。")
            Exit Sub
        End If

        ' 権限
        If ErrBody.Is権限_アサインPro連携() = False Then
            MsgBox("アサインProデータ連携の権限がありません。")
            Exit Sub
        End If

        '' 一覧画面でのダウンロードは無し⇒利用者情報のメニュー
        Dim fm As New d利用者情報_各種登録情報のアップロード
        fm.ShowDialog()
    End Sub

#End Region

End Class
