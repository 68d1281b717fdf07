''' <summary>
''' Start of the viewer. 014 starts it beside its own EXE with the certificate form to print
''' (-証明様式７ or -証明様式２) and -体験版 in trial mode, after writing the billing CSVs under
''' 請求temp; started without arguments it opens empty and the user loads CSVs.
''' </summary>
Module m起動

    Public Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Set起動オプション(args)
        PropRes.SQL_DbName = PropIni.MSEE_DbName
        FC事業所情報データ = New cFC事業所データ
        FC利用者情報データ = New cFC利用者情報データ
        FC職員情報データ = New cFC職員情報データ

        Run.メインフレームForm = New f請求viewer_メインフレーム
        Run.メインフレームForm.Show()
        Dim 画面 As New c請求viewer_メイン画面
        With Run.クライアントForm
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            Run.メインフレームForm.pnlクライアント.Controls.Add(Run.クライアントForm)
            .Show()
        End With
        Application.Run(Run.メインフレームForm)
    End Sub

    ''' <summary>Sets the PropRes start flags and the data folder from the command line.</summary>
    Public Sub Set起動オプション(ByVal args() As String)
        起動時データパス = IO.Path.Combine(My.Application.Info.DirectoryPath, "請求temp")
        For Each arg As String In args
            Select Case arg
                Case "-証明様式７"
                    PropRes.IsFC起動 = True
                    PropRes.Is様式七_証明書 = True
                Case "-証明様式２"
                    PropRes.IsFC起動 = True
                    PropRes.Is様式二_証明書 = True
                Case "-体験版"
                    Run.Is体験版 = True
            End Select
        Next
    End Sub

End Module
