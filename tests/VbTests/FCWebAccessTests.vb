Imports System.Configuration
Imports System.IO
Imports System.Threading
Imports FCWebAccess

''' <summary>Starts the S3 stand-in (stubs/start-s3.sh) on a free port for the tests, and stops it after them.</summary>
Public Class S3StandInFixture
    Implements IDisposable

    Private ReadOnly data As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(root, "stubs", "start-s3.sh"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Using start = Process.Start(New ProcessStartInfo("bash", $"""{Path.Combine(root, "stubs", "start-s3.sh")}"" {port} ""{data}""") With {.UseShellExecute = False})
            start.WaitForExit()
        End Using
        ' FCWebAccess reads its S3 endpoint from its .config; under the test host it is set on the part's settings.
        Dim settings = CType(GetType(S3Upload).Assembly.GetType("FCWebAccess.My.MySettings").
            GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
        settings("S3ServiceURL") = $"http://127.0.0.1:{port}"
        settings("S3ForcePathStyle") = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.GetProcessById(CInt(File.ReadAllText(data & ".pid").Trim())).Kill()
    End Sub
End Class

Public Class FCWebAccessTests
    Implements IClassFixture(Of S3StandInFixture)

    ''' <summary>Runs the command as FCWebAccess.exe does and returns its exit code and result line.</summary>
    Private Shared Function Run(ParamArray args As String()) As (Code As Integer, Line As String)
        Dim original = Console.Out
        Dim context = SynchronizationContext.Current
        Using output As New StringWriter
            Console.SetOut(output)
            Try
                Dim code = MainAction.Dispatch(args)
                Return (code, output.ToString().Trim())
            Finally
                Console.SetOut(original)
                SynchronizationContext.SetSynchronizationContext(context)
            End Try
        End Using
    End Function

    Private Shared Function Backup(size As Integer) As String
        Dim file = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".bak")
        Dim bytes(size - 1) As Byte
        Call New Random(size).NextBytes(bytes)
        IO.File.WriteAllBytes(file, bytes)
        Return file
    End Function

    <Fact>
    Public Sub Dispatch_AnUnknownCommandOrMissingArguments_AnswersER()
        Assert.Equal((1, "ER0000"), Run("bogus"))
        Assert.Equal((1, "ER0000"), Run("fcc", "1234567890"))
        Assert.Equal((1, "ER0000"), Run())
    End Sub

    <Fact>
    Public Sub Fcc_TheLicenceIsRefused_AnswersNC()
        Assert.Equal((0, "NC0000"), Run("fcc", "1234567890", "C01"))
    End Sub

    <Fact>
    Public Sub Upload_ItsDatabaseUnreachable_AnswersTheCrashCode()
        Assert.Equal((1, "990000"), Run("upload", Backup(10)))
    End Sub

    <Fact>
    Public Sub S3Upload_StoresTheBackupInTheOfficeFolder_AndAnswersOK()
        Dim file = Backup(6 * 1024 * 1024 + 5)   ' two parts
        Dim s3 As New S3Upload()

        Dim result = s3.putS3MultPartAsync(file, "C01-1111111111", New Progress(Of S3Upload.S3UploadProgressInfo), CancellationToken.None).Result

        Assert.Equal("OK", result)
        Dim stored = s3.createS3Clienet().GetObjectMetadata(S3Upload.targetBucketName, "C01-1111111111/" & Path.GetFileName(file))
        Assert.Equal(New FileInfo(file).Length, stored.ContentLength)
    End Sub

    ''' <summary>Cancels the upload once it has started, as the window's 強制終了 button does.</summary>
    Private Class CancelOnStart
        Implements IProgress(Of S3Upload.S3UploadProgressInfo)
        Public ReadOnly Cancel As New CancellationTokenSource
        Public Sub Report(value As S3Upload.S3UploadProgressInfo) Implements IProgress(Of S3Upload.S3UploadProgressInfo).Report
            If value.ProgressMessage = "アップロード開始" Then Cancel.Cancel()
        End Sub
    End Class

    <Fact>
    Public Sub S3Upload_AnEmptyFile_IsStoredAndAnswersOK()
        Dim file = Backup(0)
        Dim s3 As New S3Upload()
        Dim result = s3.putS3MultPartAsync(file, "C01-4444444444", New Progress(Of S3Upload.S3UploadProgressInfo), CancellationToken.None).Result
        Assert.Equal("OK", result)
        Assert.Equal(0, s3.createS3Clienet().GetObjectMetadata(S3Upload.targetBucketName, "C01-4444444444/" & Path.GetFileName(file)).ContentLength)
    End Sub

    <Fact>
    Public Sub S3Upload_Cancelled_IsNotOK_AndKeepsNothing()
        Dim file = Backup(1000)
        Dim s3 As New S3Upload()
        Dim progress As New CancelOnStart

        Dim result = s3.putS3MultPartAsync(file, "C01-2222222222", progress, progress.Cancel.Token).Result

        Assert.StartsWith("Exception occurred", result)
        Assert.Empty(s3.createS3Clienet().ListObjects(S3Upload.targetBucketName, "C01-2222222222/").S3Objects)
    End Sub

    <Fact>
    Public Sub DeleteOldestFileOnS3_KeepsTheThreeNewest()
        Dim s3 As New S3Upload()
        Dim files = Enumerable.Range(1, 4).Select(Function(i) Backup(100 + i)).ToList()
        For Each f In files
            Assert.Equal("OK", s3.putS3MultPartAsync(f, "C01-3333333333", New Progress(Of S3Upload.S3UploadProgressInfo), CancellationToken.None).Result)
            If f Is files(0) Then Thread.Sleep(1100)  ' S3 lists LastModified in whole seconds
        Next

        Assert.Equal("サーバー上の最も古いファイルを削除：OK", s3.deleteOldestFileOnS3("C01-3333333333"))

        Dim kept = s3.createS3Clienet().ListObjects(S3Upload.targetBucketName, "C01-3333333333/").S3Objects.Select(Function(o) o.Key).ToList()
        Assert.Equal(files.Skip(1).Select(Function(f) "C01-3333333333/" & Path.GetFileName(f)).OrderBy(Function(k) k), kept.OrderBy(Function(k) k))
    End Sub

    <Fact>
    Public Sub PostStream_NoAnswerFromTheServer_SetsTheCommunicationError()
        MainAction.is通信エラー = False

        Dim res = MainAction.PostStream("1234567890", "C01", New Uri("https://127.0.0.1/fcweb/no_such_action"), "", "test")

        Assert.Equal("", res)
        Assert.True(MainAction.is通信エラー)
    End Sub

End Class
