Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.Serialization
Imports FcBackup
Imports FCLib

Public Class BackupTests

    <Fact>
    Public Sub BackupFileName_CarriesVersionOfficeEditionTrialAndNote()
        Dim name = BackupClient.BuildBackupFileName(New Version(7, 2, 5), "1234567890", "居宅版", True, "復旧前")
        Assert.Matches("^\d{4}年\d{2}月\d{2}日\d{2}時\d{2}分\d{2}秒\.Ver7_2_005_1234567890【居宅版_体験版】_復旧前\." & Environment.MachineName & "\.fcbak$", name)
        Assert.True(BackupStorage.ValidateFileExtension(name))
    End Sub

    ''' <summary>
    ''' The backup folder the user picks (and the one GetLocalBackupDirectory keeps) must be writable, not only
    ''' present: /proc exists but the process cannot make a file in it; a temp folder is left as it was.
    ''' </summary>
    <Fact>
    Public Sub BackupFolder_AnExistingFolderThatCannotBeWrittenHasNoAuthority()
        Dim dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Try
            Assert.False(New FileService().DirectoryExistsAndHasAuthority("/proc"))
            Assert.True(New FileService().DirectoryExistsAndHasAuthority(dir))
            Assert.Empty(Directory.GetFileSystemEntries(dir))
        Finally
            Directory.Delete(dir, True)
        End Try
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

    ''' <summary>
    ''' The legacy backup writes each table to a .TBL file and zips the Backup folder into the .TB_; the legacy
    ''' restore unzips it and puts the rows back (through FCLib's data layer on the SQL Server stand-in).
    ''' </summary>
    <Fact>
    Public Sub LegacyBackup_ZipsTheTableFolder_LegacyRestoreUnzipsAndPutsTheRowsBack()
        aシステム関係_DATA._アウトプット_出力形式 = aシステム関係_DATA._アウトプット_出力形式_enum.Log4net ' a failure is logged, not shown
        PropRes.SQL_DbName = "BK_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        fc._AdoObj_CloseAll()
        Assert.True(mAdo.MSEE_CreateDataBase(PropRes.SQL_DbName, False))
        Dim common = "[更新キー] varchar(50), [レコード作成情報] varchar(50), [レコード更新情報] varchar(50), [レコード削除情報] varchar(50), [更新ユーザー情報] varchar(50)"
        Dim ado As cAdo = fc.AdoObj_Upd
        ado.ExecCmd("CREATE TABLE [K_管理情報] (" & common & ", [Ver7認証番号] varchar(50), [HA_認証番号] varchar(50), [インストール日時] datetime, [初期インストール日時] datetime, [解約コード] varchar(50), [解約用新規インストール日時] datetime, [前回標準バックアップ日時] datetime, [バックアップ時のバージョン] varchar(50))")
        ado.ExecCmd("CREATE TABLE [T_メモ] (" & common & ", [本文] varchar(200), [データ] varbinary(max))")
        Dim text = "一行目" & vbCrLf & "二行目, ""引用"""
        ado.GetRs_Update("T_メモ", "1 = 0")
        ado.Append()
        ado.SetString("本文", text)
        ado.SetBytes("データ", {0, 1, 255})
        ado.Update()
        Dim backupPath = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "a.TB_").Replace("/"c, "\"c)

        Assert.True(New BackupRestoreFacade().ExecuteLegacyBackupSilent(backupPath))
        ado.ExecCmd("DELETE FROM [T_メモ]")
        Call New LegacyRestore(PropRes.SQL_ServerName, PropRes.SQL_Instance, PropRes.SQL_DbName, False).DoExtRestore(backupPath, Nothing, Nothing, New FreeEditionInvoker)

        ado.GetRs("SELECT * FROM [T_メモ]")
        Assert.Equal(1, ado.RecordCount)
        Assert.Equal(text, ado.GetString("本文"))
        Assert.Equal(New Byte() {0, 1, 255}, ado.GetBytes("データ"))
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
