Imports FCLib

''' <summary>
''' The frame's start screen and the update job of the 維持管理 TOP screen (the login dialog's
''' maintenance members are in RunTOP画面.start.vb). Run.Start shows the start screen; the first Run.DispatchPage sees
''' IsVisible_TOP画面, clears it and builds the frame (Run.InitWindow).
''' </summary>
Partial Module RunTOP画面

    ''' <summary>True from Run.Start until the first screen is dispatched.</summary>
    Public IsVisible_TOP画面 As Boolean = False

    ''' <summary>Set by dFTP自動バージョンアップ実行 around the download of the newest EXE.</summary>
    Public FTP_最新EXEのDownload開始日時 As Date = Nothing
    Public FTP_最新EXEのDownload終了日時 As Date = Nothing

    ''' <summary>
    ''' Shows the first screen after login: お知らせ, or 利用者情報 TOP when the ini debug flag asks
    ''' for it (Run.Start then made no お知らせ screen).
    ''' </summary>
    Public Sub Top画面_Show()
        IsVisible_TOP画面 = True
        If PropIni.IsDebug_ログイン後_利用者情報TOPを表示 = True Then
            Run.DispatchPage(en.タブボタン_番号.利用者情報, en.タブシート_番号.利用者情報_TOP, 0)
        Else
            Run.DispatchPage(en.タブボタン_番号.お知らせ, en.タブシート_番号.お知らせ_TOP, 0)
        End If
    End Sub

    ''' <summary>
    ''' After dFTP自動バージョンアップ実行 has downloaded the newest compressed EXE (.ex_): a network
    ''' installation puts it on the local server for the other PCs and takes it back from there
    ''' (extract, fcUpdater, exit); a stand-alone one extracts it and starts fcUpdater directly.
    ''' Nothing happens when no download finished.
    ''' </summary>
    Public Sub Do最新のEXEダウンロード後の処理()
        If FTP_最新EXEのDownload終了日時 = Nothing OrElse FTP_最新EXEのDownload終了日時 < FTP_最新EXEのDownload開始日時 Then Exit Sub
        Dim exPath As String = mローカルのEXE自動アップデート.最新のFC圧縮EXE_パス
        If String.IsNullOrEmpty(exPath) OrElse Not fc.fファイル関係.Isファイルが存在(exPath) Then Exit Sub

        Using frm As New Form, lbl As New Label, pBar As New ProgressBar, txt As New TextBox
            frm.FormBorderStyle = FormBorderStyle.FixedDialog
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.ClientSize = New Size(480, 90)
            lbl.SetBounds(8, 8, 464, 20)
            pBar.SetBounds(8, 32, 464, 20)
            txt.SetBounds(8, 60, 464, 20)
            txt.Visible = False
            frm.Controls.AddRange(New Control() {lbl, pBar, txt})
            frm.Show()
            If fc_.Isスタンダードタイプ Then
                Dim downloadPath As String = fc.aシステム関係.実行時のEXEパス() & "\download"
                Dim archivePath As String = downloadPath & ".yz2a6"
                mローカルのEXE自動アップデート.空のDownloadフォルダを作成(downloadPath)
                If fc.fファイル関係.Isファイルが存在(archivePath) Then fc.fファイル関係.ファイルを削除(archivePath)
                fc.fファイル関係.ファイルの変名(exPath, archivePath)
                If fc.aシステム関係.プログラムの起動(String.Format("""{0}\yz2.exe"" -d ""{1}""", fc.aシステム関係.実行時のEXEパス(), downloadPath), True, AppWinStyle.Hide) = False Then
                    MsgBox("プログラムの起動に失敗しました。")
                    Exit Sub
                End If
                If fc.fファイル関係.Isファイルが存在(archivePath) Then fc.fファイル関係.ファイルを削除(archivePath)
                mローカルのEXE自動アップデート.DownloadフォルダからEXEのバージョンアップ()
            Else
                mローカルのEXE自動アップデート.UploadProgramFileName = IO.Path.GetFileName(exPath)
                If mローカルのEXE自動アップデート.Is最新のEXEをサーバーにアップロード必要() Then
                    If mローカルのEXE自動アップデート.最新のEXEをサーバーにアップロード(frm, lbl, pBar) = False Then Exit Sub
                End If
                mローカルのEXE自動アップデート.最新のEXEをサーバーからダウンロード(frm, lbl, pBar, txt)
            End If
        End Using
    End Sub
End Module
