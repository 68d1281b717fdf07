Imports FCLib

''' <summary>
''' The start-up work of the main frame: run once when the frame loads, before it shows (the
''' splash f起動時のロゴ画面 stays up until the login dialog is shown).
''' </summary>
Partial Class _fプログラム開始

    Private Sub _fプログラム開始_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' ini, calendar check, command line (-0/-1/-4/-5/-6/-9, -u, -mig), caches, log4net
        fc_._Init()

        If fc_._Is二重起動() Then
            fc.aシステム関係.強制終了()
            Exit Sub
        End If

        ' The dialog checks the server and the database (creating it when absent); the user and
        ' the password are checked here.
        If Not mログイン.Login() Then
            fc.aシステム関係.強制終了()
            Exit Sub
        End If

        mMaintenance.DoMaintenance(Nothing, Nothing, False)
        mCashManager.ReloadCashData(True)

        mログイン.Set認証()

        If Not mログイン.Writeログイン情報() Then
            fc.aシステム関係.強制終了()
            Exit Sub
        End If

        mHomePage確認.HomePageの確認()
        fc_.psub_BackupFile_FirstCareIni()
        Run.Initキャッシュ_スケジュール情報空読み()

        Run.メインフレームForm = Me
        ' Where the frame stood when it was last closed (Run keeps it at closing); the side lists open right of it.
        Me.Location = PropIni.起動時の座標
        Run.Start()

        Dim major As en.タブボタン_番号
        Dim minor As en.タブシート_番号
        If fc_._Is直接ページ指定(major, minor) Then
            Run.DispatchPage(major, minor, 0)
        End If
    End Sub

End Class
