' Decides where backups are kept, builds default backup file names and lets the user pick an
' existing backup file for restore. It also holds the extension and metadata file name constants.
' The directory search tries the configured directory, then a folder with the default directory's
' name on drives C, D and E, and at last creates the default directory. SelectExistingFile falls
' back to that search when it is given no start folder.
Imports System.IO
Imports System.Windows.Forms
Imports FCLib.DB
Imports ICSharpCode.SharpZipLib.Zip

Public Class BackupStorage
    Friend Overridable Property BackupConfig As FcBackupConfig = FcBackupConfig.Default
    Friend Overridable Property FileService As FileService = New FileService()

    Public Shared ReadOnly FcBackupFileExtension As String = ".fcbak"
    Public Shared ReadOnly SqlBackupFileExtension As String = ".bak"
    Public Shared ReadOnly MetaInfoFileName As String = "MetaInfo.xml"
    ''' <summary>
    ''' Only the last path segment of the default directory is kept, so it can be looked for on
    ''' other drives.
    ''' </summary>
    Public Shared ReadOnly DefaultBackupDirectoryName As String = New DirectoryInfo(FcBackupConfig.DefaultBackupDirectory).Name

    ''' <summary>
    ''' Compares the extension without regard to case, so "a.FCBAK" passes. Nothing or an empty name
    ''' returns False.
    ''' </summary>
    Public Shared Function ValidateFileExtension(fileName As String) As Boolean
        If String.IsNullOrEmpty(fileName) Then
            Return False
        End If

        Return Path.GetExtension(fileName).Equals(FcBackupFileExtension, StringComparison.OrdinalIgnoreCase)
    End Function

    Friend Sub New()
    End Sub

    ''' <summary>
    ''' バックアップの保存先を返す。以下の優先度でディレクトリが設定される。
    ''' （１）コンフィグファイルの設定値。
    ''' （２）FcBackupディレクトリがすでに設定されているフォルダはないか。
    '''     存在し、ユーザーに書き込み権限があることのみ条件とする。
    ''' （３）既定のディレクトリを作成する
    ''' </summary>
    Friend Function GetLocalBackupDirectory() As String
        Dim backupDir = BackupConfig.BackupDirOrDefault

        If FileService.DirectoryExistsAndHasAuthority(backupDir) Then
            Return backupDir
        End If

        ' Drives are probed in this fixed order and the first one that matches wins.
        Dim driveNames() As String = {"C", "D", "E"}
        For Each driveName In driveNames
            backupDir = $"{driveName}:\{DefaultBackupDirectoryName}"

            If FileService.DirectoryExistsAndHasAuthority(backupDir) Then
                Return backupDir
            End If
        Next

        ' デフォルトディレクトリを返す
        backupDir = FcBackupConfig.DefaultBackupDirectory
        FileService.CreateDirectory(backupDir)
        Return backupDir
    End Function


    ''' <summary>
    ''' Version 7.2.5 with number "123", edition "X" and a trial gives "Ver7_2_005_123【X_体験版】".
    ''' Extra info is added after an underscore. The result is a local timestamp with unit suffixes,
    ''' then that text, the machine name and ".fcbak", joined by dots.
    ''' </summary>
    Friend Function GetDefaultBackupFileName(jigyoshoNumber As String, edition As String, fcVersion As Version, isTrialEdition As Boolean, additionalInfo As String) As String
        '　体験版は末尾に「体験版」を追記
        Dim kind = String.Format("Ver{0}_{1}_{2:000}_{3}【{4}{5}】",
            fcVersion.Major, fcVersion.Minor, fcVersion.Build, jigyoshoNumber, edition, If(isTrialEdition, "_体験版", ""))
        If Not String.IsNullOrEmpty(additionalInfo) Then
            kind &= "_" & additionalInfo
        End If
        Return String.Format("{0:yyyy年MM月dd日HH時mm分ss秒}.{1}.{2}{3}", DateTime.Now, kind, Environment.MachineName, FcBackupFileExtension)
    End Function

    ''' <summary>
    ''' 復旧処理に使う復旧ファイルを選択する
    ''' </summary>
    Friend Function SelectExistingFile(initialDir As String) As String
        Using dlg = New OpenFileDialog()
            dlg.Title = "復旧データが存在するファイルを選択してください。"
            dlg.CheckFileExists = True
            ' An initialDir that is Nothing or only whitespace falls back to
            ' GetLocalBackupDirectory, which may create the default directory.
            dlg.InitialDirectory = If(IsNothing(initialDir) OrElse initialDir.Trim().Length = 0, GetLocalBackupDirectory(), initialDir)
            dlg.FileName = ""
            dlg.Filter = $"バックアップデータ(*{FcBackupFileExtension})|*{FcBackupFileExtension}"

            If dlg.ShowDialog() = DialogResult.OK Then
                Return dlg.FileName
            End If
        End Using
        ' Reached when the user cancels the dialog.
        Return Nothing
    End Function

End Class
