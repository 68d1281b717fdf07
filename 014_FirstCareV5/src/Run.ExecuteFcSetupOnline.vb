' Written from its caller (c維持管理_TOP画面's migrate button downloads the Filestream migration setup, then hands it here) and the older copy of that button in c維持管理_TOP画面.2.vb, which told the user and started the setup itself.
Partial Module Run

    ''' <summary>
    ''' Starts a downloaded setup (setupPath) and ends FirstCare so the setup can replace and restart
    ''' it. A download that failed left no file; then nothing starts.
    ''' </summary>
    Public Sub ExecuteFcSetupOnline(ByVal setupPath As String)
        If String.IsNullOrEmpty(setupPath) OrElse Not IO.File.Exists(setupPath) Then Exit Sub

        Dim sb As New System.Text.StringBuilder
        sb.AppendLine("セットアップファイルをダウンロードしました。")
        sb.AppendLine("ファーストケアを終了して、セットアップを実行します。")
        sb.AppendLine()
        sb.AppendLine("完了画面で「プログラムの起動」をONにしたまま「完了」ボタンをクリックしてください。")
        MsgBox(sb.ToString(), MsgBoxStyle.Information)

        Try
            System.Diagnostics.Process.Start(setupPath)
        Catch ex As Exception
            MsgBox("セットアップを起動できませんでした。" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        FCLib.fc.aシステム関係.強制終了()
    End Sub

End Module
