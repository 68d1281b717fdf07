' Adds a download of record data from アサインPro to the care record screen. The routine checks the
' contract flag, then the user's permission, then asks for confirmation. While the download runs
' it shows a modeless progress form and disables the main form's controls. It maps the response
' code to a result message, restores the UI in every case, and reloads and redraws the screen
' after a confirmed download.
Option Strict On
Imports System.Data.SqlClient
Imports FcLib
Imports FclibData

Partial Public Class cケア記録
    Inherits c画面_基本_利用者リストあり


#Region "アサインPRO連携：実績データのダウンロード"

    Async Sub アサインProダウンロード()
        Dim ErrBody As New cアサインPro_連携基本
        Dim ErrResponse = New cデータ_アサインPro_レスポンス
        Dim is利用範囲 As Boolean = False

        Try
            ' アサインProの契約をしているか
            ErrResponse = Await ErrBody.GetResponse(My.MySettings.Default.ConfirmCloudCode, ErrResponse, Nothing, Nothing)

            ' Any failure here, including a missing key or text that Boolean.Parse rejects, goes
            ' to the Catch and ends the routine with the authentication message.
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

        Dim result As DialogResult = MessageBox.Show(
            "アサインPro記録データのダウンロードを開始します。よろしいですか？" + Environment.NewLine + "※全ての利用者の訪問記録データをダウンロードします。",
                                              "ダウンロードの確認",
                                              MessageBoxButtons.YesNo)

        ' モーダレスでダウンロード処理中！を出す 
        Dim fm As New d処理中
        fm.txtMsg.Text = "ダウンロード処理中…"
        Dim str結果 = ""

        ' Choosing No skips both the download and the screen reload below.
        If result = DialogResult.Yes Then

            Try
                fm.Show(_fプログラム開始)

                ' 一覧を触れなくする
                Run.利用者リストForm.Visible = False

                For Each c As Control In _fプログラム開始.Controls
                    c.Enabled = False
                Next

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                ' サーバーに問い合わせて、データがあればデータを取得 非同期
                Dim cAproDL As New cアサインPro_記録データダウンロード

                ' While this await runs, the message loop keeps going, so the disabled controls
                ' and hidden list form are what stop the user from acting on the screen.
                Dim resBody = Await cAproDL.Download記録データ()

                Dim _resBody As cデータ_アサインPro_レスポンスDL = resBody

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

                If _resBody.errorCode <> resultEnum.OK Then
                    If _resBody.errorCode = resultEnum.WebApiErr _
                     OrElse _resBody.errorCode = resultEnum.ServerConnectErr Then
                        str結果 = "サーバーでエラーが発生しました。システム管理者へ連絡してください。"
                    ElseIf _resBody.errorCode = resultEnum.NoDownloadData Then
                        str結果 = "ダウンロードデータはありませんでした。"
                    Else
                        str結果 = _resBody.errorMsg
                    End If
                Else
                    str結果 = "対象データのダウンロードが成功しました。"

                End If

            Catch ex As Exception
                str結果 = "データのダウンロードに失敗しました。システム管理者へ連絡してください。"
            Finally
                ' This runs on success, on an error code or on an exception, so the controls, list
                ' form and progress form are always restored before the result message appears.
                For Each c As Control In _fプログラム開始.Controls
                    c.Enabled = True
                Next
                Run.利用者リストForm.Visible = True
                fm.Close()

                MsgBox(str結果, MsgBoxStyle.OkOnly, "ダウンロード結果")
            End Try
            ' ダウンロード実績を画面に表示
            Me.LoadData()
            ' ページ送り関連ボタンの表示制御
            Me.Setページ遷移ボタン表示()
            ' 画面に描画 
            Me.Data2Screen()

        End If

    End Sub

#End Region
End Class
