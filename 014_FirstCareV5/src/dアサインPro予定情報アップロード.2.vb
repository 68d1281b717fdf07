' Uploads the prepared schedule data from this dialog to アサインPro. The click handler asks for
' confirmation. If the weekly and monthly lists in アップロードdata are both empty, it shows a message
' and closes the dialog. Otherwise it passes both lists to cアサインPro_予定情報アップロード.Upload予定情報 under a
' wait cursor. An OK result shows success, and web API, server connection and no-upload-data codes
' share one server-error message. Other codes show the returned error text. Closing the result box
' with OK closes the dialog, and an exception shows a generic failure message.
Partial Public Class dアサインPro予定情報アップロード

    Private upload週間予定data As cデータ_アサインPro_週間予定データ
    Private upload月間予定data As cデータ_アサインPro_月間予定データ

#Region "アップロード処理"

    ''' <summary>The built form's upload button is OK_Button (this older copy's layout called it btn実行).</summary>
    Private Async Sub btn実行_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim result As DialogResult
        Dim _responseResult As cデータ_アサインPro_レスポンス
        Dim strResult As String = ""

        Try

            result = MessageBox.Show("データのアップロードを開始します。よろしいですか？", "アップロードの確認", MessageBoxButtons.YesNo)
            If result <> Windows.Forms.DialogResult.Yes Then
                'アップロードキャンセル時の処理

            Else
                '予定データは１件以上
                If アップロードdata.list週間予定データ.Count = 0 _
                    And アップロードdata.list月間予定データ.Count = 0 Then
                    result = MessageBox.Show("アップロード対象のデータがありません。", "アップロード結果", MessageBoxButtons.OK)
                    ' 自動で閉じる
                    If result = Windows.Forms.DialogResult.OK Then
                        Close()
                    End If
                    Exit Sub
                End If

                Cursor = Cursors.WaitCursor

                Dim cApro As New cアサインPro_予定情報アップロード
                _responseResult = Await cApro.Upload予定情報(アップロードdata.list週間予定データ, アップロードdata.list月間予定データ)

                Cursor = Cursors.Default
                strResult = ""
                If _responseResult.errorCode = resultEnum.OK Then
                    strResult = "対象データのアップロードが成功しました。"
                Else
                    If _responseResult.errorCode = resultEnum.WebApiErr _
                        OrElse _responseResult.errorCode = resultEnum.ServerConnectErr _
                        OrElse _responseResult.errorCode = resultEnum.NoUploadData Then
                        strResult = "サーバーでエラーが発生しました。システム管理者へ連絡してください。"
                    Else
                        strResult = _responseResult.errorMsg
                    End If
                End If

                '[OK]クリックでアップロード画面を閉じる
                result = MessageBox.Show(strResult, "アップロード結果", MessageBoxButtons.OK)
                If result = Windows.Forms.DialogResult.OK Then
                    Close()
                End If
            End If

        Catch ex As Exception
            MsgBox("データのアップロードに失敗しました。システム管理者へ連絡してください。")

        End Try
    End Sub

#End Region
End Class
