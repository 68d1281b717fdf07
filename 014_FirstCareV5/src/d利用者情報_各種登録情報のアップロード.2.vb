' Uploads the selected users' registration data, together with a staff code list, after the user
' confirms. The staff list starts from 職員キーlist. Cached staff not already in it are added if their
' Getサービス種類別権限(43) check passes, and nulls are skipped. The result code is mapped to a message,
' and the dialog result becomes OK only on success. Finally closes the form whether the upload
' succeeded, failed or threw. Answering No exits before Try, so the form stays open.
Partial Public Class d利用者情報_各種登録情報のアップロード

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    '' <summary>
    '' 利用者情報-各種登録情報アップロード処理
    '' </summary>
    ''' <remarks>The built form's upload button is OK_Button (this older copy's layout called it Button1); its
    ''' start and finish notices are shown here around the upload, the finish one on success only.</remarks>
    Private Async Sub Button1_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        Dim result As DialogResult
        result = MessageBox.Show("データのアップロードを開始します。よろしいですか？",
                          "アップロードの確認",
                          MessageBoxButtons.YesNo)
        '「はい」が選択された時
        If result <> DialogResult.Yes Then
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim 開始通知 As Task = ToastMaker.Show処理中(2000, $"{Me.Text},を開始します", Nothing, caption:=Me.Text)

            Dim cls As New cアサインPro_利用者_各種情報アップロード

            Dim List利用者情報 As New List(Of String)

            For Each 職員キー As String In Me.職員キーlist
                List利用者情報.Add(職員キー)
            Next

            For Each 職員情報 In mCashManager.mSyokuinJoho
                If 職員情報 Is Nothing Then
                    Continue For
                End If

                '法人で職員が所属している場合
                If Not List利用者情報.Contains(職員情報.SyokuinCode) Then       '職員コードが含まれていないとき

                    If 職員情報.Getサービス種類別権限(43) Then
                        List利用者情報.Add(職員情報.SyokuinCode)
                    End If
                End If
            Next

            Dim res As cデータ_アサインPro_レスポンス = Await cls.Upload利用者_各種情報(Me.利用者キーlist, List利用者情報)


            Dim msg As String

            Me.Cursor = Cursors.Default

            msg = ""
            If res.errorCode = resultEnum.OK Then
                msg = "対象データのアップロードが成功しました。"
                Dim 完了通知 As Task = ToastMaker.ShowInfomation(3000, $"{Me.Text},が完了しました。", caption:=Me.Text)
            ElseIf res.errorCode = resultEnum.NoUploadData Then
                msg = "アップロード対象のデータがありません。"
            ElseIf res.errorCode = resultEnum.WebApiErr OrElse
                res.errorCode = resultEnum.ServerConnectErr Then
                msg = "サーバーでエラーが発生しました。システム管理者へ連絡してください。"
            Else
                msg = res.errorMsg
            End If

            Dim result2 As DialogResult
            result2 = MessageBox.Show(msg, "アップロード結果", MessageBoxButtons.OK)
            If res.errorCode = resultEnum.OK Then Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("データのアップロードに失敗しました。システム管理者へ連絡してください。")

        Finally
            Me.Close()
        End Try

    End Sub

End Class
