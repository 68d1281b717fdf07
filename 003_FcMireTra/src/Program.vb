' Command-line entry point: it sets up logging, requires the program to run on the server, checks
' the license unless told to skip, then runs one command chosen by flag. The commands are backup,
' settings form, settings migration and deleting the scheduled task. It returns 0 when the chosen
' command completes, 2 when it is refused or not needed, and 1 on an unexpected exception. The
' Finally block logs shutdown on each of these paths.
Imports System.Reflection
Imports FcBackup

Module Program

    ''' <summary>
    ''' アプリケーションのエントリ ポイントです。
    ''' </summary>
    <STAThread()>
    Function Main(args As String()) As Integer

        ' Logging is configured before the Try block so that the server and license failures below
        ' are also recorded.
        InitializeLogger()
        LoggerHelper.Instance.WriteInfo(String.Format("プログラムを開始しました。（{0}）", Environment.CommandLine))

        Try

            If Not FCLib.PropIni.MSEE_ServerIsLocal Then
                LoggerHelper.Instance.WriteError("サーバー上で実行する必要があります。", Nothing)
                Return 2
            End If

            Dim license = New AzuketeLicense
            ' The license is validated only when the skip flag is absent, and a failed check
            ' returns 2.
            If Not args.Any(Function(a) a = CommandLineParameter.SkipLicenseValidation) AndAlso Not license.Validate Then
                Return 2
            End If

            ' Flags are tested in this fixed order, so only the first match runs; for example,
            ' passing both backup and setting runs the backup only.
            If args.Any(Function(a) a = CommandLineParameter.Backup) Then
                Dim skipUpload = args.Any(Function(a) a = CommandLineParameter.SkipUpload)
                Dim showProgress = args.Any(Function(a) a = CommandLineParameter.ShowProgress)
                LoggerHelper.Instance.WriteInfo(String.Format("バックアップ処理（アップロード{0}）を開始します。", If(skipUpload, "なし", "あり")))
                Dim backup = New AzuketeBackup
                ' Blocking on the task makes Main wait for the backup to finish, and any exception
                ' reaches the Catch and returns 1.
                backup.ExecuteAsync(skipUpload, showProgress).GetAwaiter().GetResult()
            ElseIf args.Any(Function(a) a = CommandLineParameter.Setting) Then
                LoggerHelper.Instance.WriteInfo("設定画面を起動します。")
                Application.EnableVisualStyles()
                Application.SetCompatibleTextRenderingDefault(False)
                Application.Run(New AzuketeSettingForm)
            ElseIf args.Any(Function(a) a = CommandLineParameter.SettingMigration) Then
                LoggerHelper.Instance.WriteInfo("必要に応じて設定を移行します。")
                Dim migration = New AzuketeSettingMigration
                ' False means no migration was needed, which is reported with 2.
                If Not migration.MigrateFromFcToolIni() Then
                    LoggerHelper.Instance.WriteInfo("設定移行の必要はありませんでした。")
                    Return 2
                Else
                    LoggerHelper.Instance.WriteInfo("FCTool.ini のあずけてねっとバックアップ設定を移行しました。")
                End If
            ElseIf args.Any(Function(a) a = CommandLineParameter.DeleteTask) Then
                LoggerHelper.Instance.WriteInfo("スケジュールタスクを削除します。")
                Dim scheduler = New BackupScheduler
                If Not scheduler.DeleteTask("BackupToMireTra") Then
                    LoggerHelper.Instance.WriteInfo("スケジュールタスクを削除できませんでした。")
                    Return 2
                End If
            Else
                LoggerHelper.Instance.WriteError("有効なコマンドが指定されていません。", Nothing)
                Return 2
            End If

            Return 0

        Catch ex As Exception
            LoggerHelper.Instance.WriteFatal("予期しないエラーが発生しました。", ex)
            Return 1
        Finally
            LoggerHelper.Instance.WriteInfo("プログラムを終了します。")
        End Try

    End Function

    Private Sub InitializeLogger()
        LoggerHelper.Instance.ConfigureByText(My.Resources.FcMireTra_Log4net)
        ' This makes FCLib write its output through the Log4net logger configured above.
        FCLib.aシステム関係_DATA._アウトプット_出力形式 = FCLib.aシステム関係_DATA._アウトプット_出力形式_enum.Log4net
        ' When FCLib raises its end event, End stops the process at once, so Main's Finally
        ' logging and return code are skipped.
        AddHandler FCLib.aシステム関係_DATA._evEnd, Sub()
                                                      End
                                                  End Sub
        AddHandler FCLib.aシステム関係_DATA._evLog, Sub(message, ex) LoggerHelper.Instance.WriteError(message, ex)
    End Sub

End Module
