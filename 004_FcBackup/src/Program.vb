Imports System.IO

''' <summary>
''' FcBackup.exe の入口。SQL Server がサーバー機で xp_cmdshell から起動する。
'''   -backup &lt;instance&gt; &lt;database&gt; &lt;file&gt; &lt;password&gt;   データベースを .fcbak にバックアップ
'''   -totable &lt;instance&gt; &lt;file&gt; &lt;password&gt; &lt;table&gt;   ファイルを ##table に読み込む
'''   -getbackupdir                                         サーバー機のバックアップフォルダを出力
''' 成功で 0。失敗ではメッセージを出力して 0 以外を返す (呼び出し側の SQL が出力を拾う)。
''' </summary>
Module Program

    Function Main(args As String()) As Integer
        If Not LoggerHelper.Instance.Configured Then
            LoggerHelper.Instance.ConfigureByText(My.Resources.FcBackup_Log4net)
        End If
        Try
            Select Case If(args.FirstOrDefault(), "").ToLowerInvariant()
                Case "-backup"
                    Dim parameter As New BackupParameter With {
                        .InstanceName = args(1),
                        .DatabaseName = args(2),
                        .BackupFullPath = args(3),
                        .FirstCareVersion = GetFirstCareVersion()}
                    Dim progress As New Progress(Of BackupProgressReport)(Sub(r) LoggerHelper.Instance.WriteInfo(r.Text))
                    Call New Backup(parameter).ExecuteAsync(progress).GetAwaiter().GetResult()
                Case "-totable"
                    Dim filePath = args(2)
                    If Not Path.IsPathRooted(filePath) Then filePath = Path.Combine(New BackupStorage().GetLocalBackupDirectory(), filePath)
                    Dim dao As New BackupRestoreDao(New ConnectionFactory(Nothing, args(1)))
                    dao.InsertFileIntoGlobalTempTableAsync(args(4), filePath).GetAwaiter().GetResult()
                Case "-getbackupdir"
                    Console.WriteLine(New BackupStorage().GetLocalBackupDirectory())
                Case Else
                    Console.WriteLine("usage: FcBackup.exe -backup <instance> <database> <file> <password> | -totable <instance> <file> <password> <table> | -getbackupdir")
                    Return 2
            End Select
            Return 0
        Catch ex As Exception
            LoggerHelper.Instance.WriteError(String.Join(" ", args.Take(1)), ex)
            Console.WriteLine(ex.Message)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' The version of the FirstCare program installed beside this helper, else the helper's own.
    ''' </summary>
    Private Function GetFirstCareVersion() As Version
        Dim dir = Path.GetDirectoryName(GetType(Program).Assembly.Location)
        For Each exeName In {FCLibAccess.ファーストケアExe名_居宅版, FCLibAccess.ファーストケアExe名_施設版}
            Dim exePath = Path.Combine(dir, exeName)
            If File.Exists(exePath) Then Return Reflection.AssemblyName.GetAssemblyName(exePath).Version
        Next
        Return GetType(Program).Assembly.GetName().Version
    End Function
End Module
