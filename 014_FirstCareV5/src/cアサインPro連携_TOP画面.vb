' Drives the assignment-service top screen. 画面の初期化 decides which of three buttons to show, and
' button3_Click runs the record download and reports its outcome. Both work against the shared
' launcher form _fプログラム開始 and the Run tab state. Buttons 1 and 2 depend on a cloud authentication
' call. Button 3 depends on a separate helper-assignment authentication and the trial-mode flag.
Imports FCLib

Partial Public Class cアサインPro連携_TOP画面
    Inherits c画面_基本

    ''' <summary>
    ''' 対象不在の時のセット
    ''' </summary>
    Private Async Sub 画面の初期化()

        Dim flg認証 As Boolean
        Dim alldata As cデータ_アサインPro_レスポンス

        ' Layout updates on all three buttons stay suspended while the asynchronous authentication
        ' call is awaited.
        With Me.クライアントForm
            BeginControlUpdate(.Button1)
            BeginControlUpdate(.Button2)
            BeginControlUpdate(.Button3)

            flg認証 = False

            Try
                alldata = New cデータ_アサインPro_レスポンス
                alldata = Await アサインPro連携基本.GetResponse(My.MySettings.Default.ConfirmCloudCode, alldata, Nothing, Nothing)
                ' Any failure, whether the call throws or Boolean.Parse cannot read the value,
                ' lands in Catch and leaves flg認証 False.
                flg認証 = Boolean.Parse(alldata.data("value"))

            Catch ex As Exception
                .Button1.Visible = False
                .Button2.Visible = False
                .Button3.Visible = False
                MsgBox("アサインPro認証に失敗しました。システム管理者に問い合わせてください。")

            End Try

            ' If the user switched to another tab during the await, the method stops here without
            ' resuming the buttons' layout or changing their visibility.
            If Run.MajorNo <> en.タブボタン_番号.アサインPro Then  'メインメニュー画面遷移後
                Exit Sub
            End If

            'フォームのレイアウトを再開する
            EndControlUpdate(.Button1)
            EndControlUpdate(.Button2)
            EndControlUpdate(.Button3)

            ' All three buttons are hidden first and then shown selectively, so a button left
            ' visible by an earlier call does not stay visible.
            .Button1.Visible = False
            .Button2.Visible = False
            .Button3.Visible = False

            If flg認証 Then
                .Button1.Visible = True
                .Button2.Visible = True
            End If

            ' Button 3 does not depend on flg認証, so it can be shown even when the authentication
            ' check failed.
            If m認証.Isヘルパーアサイン認証 AndAlso fc.Is体験版ボタン押下による体験版モード = False Then .Button3.Visible = True

        End With
    End Sub

    ''' <summary>
    ''' アサインPro記録データのダウンロード
    ''' </summary>
    Private Async Sub button3_Click(sender As Object, e As EventArgs)

        If アサインPro連携基本.Is権限_アサインPro連携() = False Then
            MsgBox("アサインProデータ連携の権限がありません。")
            Exit Sub
        End If

        Dim result As DialogResult
        result = MessageBox.Show("記録データのダウンロードを開始します。よろしいですか？",
                              "ダウンロードの確認",
                              MessageBoxButtons.YesNo)

        Dim frm As New d処理中
        frm.txtMsg.Text = "ダウンロード処理中…"
        Dim strMsg As String = ""

        '「はい」が選択された時
        If result <> DialogResult.Yes Then
            Exit Sub
        End If

        Try
            frm.Show(_fプログラム開始)
            ''' 他画面呼び出し禁止
            For Each ctl As Control In _fプログラム開始.Controls
                ctl.Enabled = False
            Next

            Cursor.Current = Cursors.WaitCursor

            Dim dl記録データ As New cアサインPro_記録データダウンロード

            Dim res As cデータ_アサインPro_レスポンスDL = Await dl記録データ.Download記録データ()

            Cursor.Current = Cursors.Default

            ' These codes come from Download記録データ. A NoDownloadData there reflects the final
            ' settings step, which runs after the record downloads.
            If res.errorCode = resultEnum.OK Then
                strMsg = "対象データのダウンロードが成功しました。"
            ElseIf res.errorCode = resultEnum.WebApiErr OrElse
                res.errorCode = resultEnum.ServerConnectErr Then
                strMsg = "サーバーでエラーが発生しました。システム管理者へ連絡してください。"
            ElseIf res.errorCode = resultEnum.NoDownloadData Then
                strMsg = "ダウンロードデータはありませんでした。"
            Else
                strMsg = res.errorMsg
            End If

        Catch ex As Exception
            strMsg = "データのダウンロードに失敗しました。システム管理者へ連絡してください。"
        Finally
            '''呼び出し画面
            For Each ctl As Control In _fプログラム開始.Controls
                ctl.Enabled = True
            Next
            frm.Close()
            ' The result message appears after the controls are re-enabled and the progress form
            ' is closed, on both the success and exception paths.
            MsgBox(strMsg, , "ダウンロード結果")
        End Try

    End Sub

End Class
