Imports System.Configuration
Imports System.IO
Imports Amazon.S3.Model
Imports FCLib
Imports FcMireTra

''' <summary>
''' 003 FcMireTra: its switches and licence gate as FcMireTra.exe runs them (a child process on an empty
''' stand-in database), the licence rules on a database made from 014's schema, and the upload to the S3 stand-in.
''' </summary>
Public Class FcMireTraTests
    Implements IClassFixture(Of S3StandInFixture)

    Private Shared ReadOnly Schema As String = New Resources.ResourceManager("FirstCareV5.Resources", Reflection.Assembly.Load("FirstCareV7")).GetString("CreateTable_SQL_V6_居宅版")

    Public Sub New(fixture As S3StandInFixture)
        ' S3Upload reads its endpoint from the program's .config; under the test host it is set on the part's settings,
        ' pointing at the stand-in that the fixture started for FCWebAccess.
        Dim web = CType(GetType(FCWebAccess.S3Upload).Assembly.GetType("FCWebAccess.My.MySettings").GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
        Dim own = CType(GetType(S3Upload).Assembly.GetType("FcMireTra.My.MySettings").GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
        own("S3ServiceURL") = web("S3ServiceURL")
        own("S3ForcePathStyle") = True
    End Sub

    ''' <summary>Runs FcMireTra.exe with the arguments on a fresh, empty stand-in database; returns its exit code and log.</summary>
    Private Shared Function Run(ParamArray args As String()) As (Code As Integer, Log As String)
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(root, "stubs", "start-s3.sh"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Dim exe = Path.Combine(root, "003_FcMireTra", "src", "bin", "Debug", "FcMireTra_Server.exe")
        Dim info As New ProcessStartInfo("mono", $"""{exe}"" {String.Join(" ", args)}") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True,
            .WorkingDirectory = Path.GetTempPath()}
        info.EnvironmentVariables("XDG_DATA_HOME") = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Using p = Process.Start(info)
            Dim log = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return (p.ExitCode, log)
        End Using
    End Function

    <Fact>
    Public Sub Main_NoContract_RefusesBeforeAnySwitch()
        Dim r = Run(CommandLineParameter.Backup, CommandLineParameter.SkipUpload)
        Assert.Equal(2, r.Code)
        Assert.Contains("「あずけてねっと」サービスが契約されていません。", r.Log)
        Assert.DoesNotContain("バックアップ処理", r.Log)
    End Sub

    <Fact>
    Public Sub Main_SkipLicenseValidation_RunsTheSwitchGiven()
        Dim none = Run(CommandLineParameter.SkipLicenseValidation)
        Assert.Equal(2, none.Code)
        Assert.Contains("有効なコマンドが指定されていません。", none.Log)
        Dim migration = Run(CommandLineParameter.SettingMigration, CommandLineParameter.SkipLicenseValidation)
        Assert.Equal(2, migration.Code)
        Assert.Contains("設定移行の必要はありませんでした。", migration.Log)
    End Sub

    <Fact>
    Public Sub Main_BackupSkipUpload_StartsTheBackupWithoutUpload()
        ' SQL Server is not here: the run stops at the log table (exit code 1) after the backup has started.
        Dim r = Run(CommandLineParameter.Backup, CommandLineParameter.SkipUpload, CommandLineParameter.SkipLicenseValidation)
        Assert.Contains("バックアップ処理（アップロードなし）を開始します。", r.Log)
        Assert.Equal(1, r.Code)
    End Sub

    <Fact>
    Public Sub Validate_NeedsTheContractACloudIdAndNoTrial()
        PropRes.SQL_DbName = "TEST_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        fc._AdoObj_CloseAll()
        Assert.True(mAdo.MSEE_CreateDataBase(PropRes.SQL_DbName, False))
        mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)
        Dim license As New AzuketeLicense
        PropDB.FC_クラウドID = "C01"
        Assert.False(license.Validate())
        PropDB.自動WEBバックアップサービスフラグ = "1"
        Assert.True(license.Validate())
        PropDB.FC_クラウドID = ""
        Assert.False(license.Validate())
        PropDB.FC_クラウドID = "C01"
        fc.Is体験版ボタン押下による体験版モード = True
        Try
            Assert.False(license.Validate())
        Finally
            fc.Is体験版ボタン押下による体験版モード = False
        End Try
    End Sub

    Private Class NoticeRecorder
        Inherits FcWebClient
        Public Notice As String
        Public Overrides Sub UploadCompletionNotice(jigyoshoNumber As String, cloudId As String, fcVersion As Version, editionName As String)
            Notice = $"{jigyoshoNumber} {cloudId} {fcVersion} {editionName}"
        End Sub
    End Class

    Private Class RecordingBackup
        Inherits AzuketeBackup
        Public ReadOnly Web As New NoticeRecorder
        Public Sub New()
            MyBase.New("居宅", "C01", "1234567890", False)
        End Sub
        Friend Overrides Function CreateFcWebUpload() As FcWebClient
            Return Web
        End Function
    End Class

    Private Shared Function Keys(folder As String) As List(Of String)
        Dim listed = New S3Upload().CreateS3Clienet().ListObjectsAsync(New ListObjectsRequest With {.BucketName = "miretra-v7-example", .Prefix = folder & "/"}).Result
        Return listed.S3Objects.Select(Function(o) o.Key).OrderBy(Function(k) k).ToList()
    End Function

    Private Shared Function BackupFile(name As String) As String
        Dim file = Path.Combine(Path.GetTempPath(), name)
        IO.File.WriteAllBytes(file, New Byte(2047) {})
        Return file
    End Function

    <Fact>
    Public Sub UploadAsync_PutsTheFileInTheVersionFolderThenSendsTheNotice()
        Dim backup As New RecordingBackup
        Dim file = BackupFile("FC_" & Guid.NewGuid().ToString("N") & ".bak")
        backup.UploadAsync(file, New Version(7, 41), Nothing).GetAwaiter().GetResult()
        Assert.Contains("7.41/" & Path.GetFileName(file), Keys("7.41"))
        Assert.Equal("1234567890 C01 7.41 居宅", backup.Web.Notice)
    End Sub

    <Fact>
    Public Sub S3UploadAsync_PutsTheFileInTheOfficeFolder()
        Dim office = "77" & (Environment.TickCount And &HFFFF)
        Dim file = BackupFile("FC_" & Guid.NewGuid().ToString("N") & ".sql")
        Call New S3Upload().UploadAsync(file, office, New Progress(Of S3UploadProgressInfo)).GetAwaiter().GetResult()
        Assert.Equal({office & "/" & Path.GetFileName(file)}, Keys(office))
    End Sub

    <Fact>
    Public Sub DeleteOldBackupFileAsync_KeepsTheThreeNewest()
        Dim folder = "9." & (Environment.TickCount And &HFFFF)
        Dim s3 As New S3Upload
        For i = 1 To 4
            s3.UploadMultipartAsync(BackupFile($"{folder}-{i}.bak"), folder, Nothing, Threading.CancellationToken.None).GetAwaiter().GetResult()
            Threading.Thread.Sleep(1100)
        Next
        s3.DeleteOldBackupFileAsync(folder, Nothing).GetAwaiter().GetResult()
        Assert.Equal({$"{folder}/{folder}-2.bak", $"{folder}/{folder}-3.bak", $"{folder}/{folder}-4.bak"}, Keys(folder))
    End Sub
End Class
