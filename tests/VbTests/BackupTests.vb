Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.Serialization
Imports FcBackup

Public Class BackupTests

    <Fact>
    Public Sub BackupFileName_CarriesVersionOfficeEditionTrialAndNote()
        Dim name = BackupClient.BuildBackupFileName(New Version(7, 2, 5), "1234567890", "居宅版", True, "復旧前")
        Assert.Matches("^\d{4}年\d{2}月\d{2}日\d{2}時\d{2}分\d{2}秒\.Ver7_2_005_1234567890【居宅版_体験版】_復旧前\." & Environment.MachineName & "\.fcbak$", name)
        Assert.True(BackupStorage.ValidateFileExtension(name))
    End Sub

    ''' <summary>
    ''' The Free edition refuses a product backup (no install date, no "Z" in the auth number), after the
    ''' .fcbak has been decrypted and unzipped and before the database is touched.
    ''' </summary>
    <Theory>
    <InlineData("ABCDE12345", True)>
    <InlineData("ABZDE12345", False)>
    Public Sub FreeEdition_RefusesProductBackup(authNumber As String, refused As Boolean)
        Dim dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim backupPath = Path.Combine(dir, "a.fcbak")
        Dim meta As New BackupMetaInfo With {.AppVersion = "7.2.5", .BinaryAsLegacyString = True,
            .CurrentAuthColumnName = "Ver7認証番号", .CurrentAuthNumber = authNumber}
        Using zip As New MemoryStream()
            Using archive As New ZipArchive(zip, ZipArchiveMode.Create, True)
                Using s = archive.CreateEntry(BackupStorage.MetaInfoFileName).Open()
                    Call New DataContractSerializer(GetType(BackupMetaInfo)).WriteObject(s, meta)
                End Using
                Using w As New StreamWriter(archive.CreateEntry("a.bak").Open())
                    w.Write("bak")
                End Using
            End Using
            zip.Position = 0
            Encryption.EncryptToFileAsync(zip, backupPath, New BackupParameter().EncryptPassword).Wait()
        End Using
        Dim parameter As New BackupParameter With {.InstanceName = "FIRSTCAREV6", .DatabaseName = "FirstCare",
            .BackupFullPath = backupPath, .FirstCareVersion = New Version(7, 2, 5)}
        Dim restore As New Restore(New FreeEditionInvoker, parameter, Nothing, False)

        Dim ex = Record.Exception(Sub() restore.ExecuteRestoreAsync(New Progress(Of BackupProgressReport)).GetAwaiter().GetResult())

        Assert.Equal(refused, TypeOf ex Is RestoreException AndAlso ex.Message = "製品版からの復旧はできません。")
        Assert.NotNull(ex) ' past the check, the restore goes on to SQL Server, which is not here
    End Sub

    Private Class FreeEditionInvoker
        Implements IRestoreDomainInvoker
        Public ReadOnly Property FirstCareVersion As Version = New Version(7, 2, 5) Implements IRestoreDomainInvoker.FirstCareVersion
        Public Property Is強制DBカラム更新チェック As Boolean Implements IRestoreDomainInvoker.Is強制DBカラム更新チェック
        Public ReadOnly Property Is居宅版Free版 As Boolean = True Implements IRestoreDomainInvoker.Is居宅版Free版
        Public ReadOnly Property Is体験版モード As Boolean Implements IRestoreDomainInvoker.Is体験版モード
        Public ReadOnly Property __Edition文字列 As String = "居宅版Free" Implements IRestoreDomainInvoker.__Edition文字列
        Public ReadOnly Property FC_認証時の事業所番号 As String = "1234567890" Implements IRestoreDomainInvoker.FC_認証時の事業所番号
        Public Function ReCreateTable(iTableName As String) As Boolean Implements IRestoreDomainInvoker.ReCreateTable
            Return True
        End Function
        Public Sub DoMaintenance(Optional lblMsg As Label = Nothing, Optional pbar As ProgressBar = Nothing) Implements IRestoreDomainInvoker.DoMaintenance
        End Sub
        Public Sub Patch_平成26年度4月報酬改定_請求再計算(Optional lblMsg As Label = Nothing, Optional pbar As ProgressBar = Nothing) Implements IRestoreDomainInvoker.Patch_平成26年度4月報酬改定_請求再計算
        End Sub
        Public Sub ReloadCashData(Optional isRefresh As Boolean = False) Implements IRestoreDomainInvoker.ReloadCashData
        End Sub
        Public Function Clear体験版IfCheck認証番号妥当() As Boolean Implements IRestoreDomainInvoker.Clear体験版IfCheck認証番号妥当
            Return True
        End Function
        Public Sub Clear共通情報() Implements IRestoreDomainInvoker.Clear共通情報
        End Sub
        Public Function MakeSchemaList(Optional isDataRecovery As Boolean = False) As Boolean Implements IRestoreDomainInvoker.MakeSchemaList
            Return True
        End Function
        Public Sub _AdoObj_CloseAll() Implements IRestoreDomainInvoker._AdoObj_CloseAll
        End Sub
        Public Function _IsDebug() As Boolean Implements IRestoreDomainInvoker._IsDebug
            Return False
        End Function
    End Class
End Class
