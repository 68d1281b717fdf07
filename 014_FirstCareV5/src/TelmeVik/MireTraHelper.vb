Imports FirstCareV5
Imports FcMireTra
Imports FCLib

Friend Module MireTraHelper

#Region "■■■ 内部プロパティ ■■■"
    ''' <summary>
    ''' Created on first read and reused afterwards.
    ''' </summary>
    Private mBackupClient As AzuketeBackup
    Friend ReadOnly Property BackupClient() As AzuketeBackup
        Get
            If mBackupClient Is Nothing Then
                mBackupClient = New AzuketeBackup()
            End If
            Return mBackupClient
        End Get
    End Property
#End Region

#Region "■■■ Create ■■■"

    ''' <summary>
    ''' The server-side program of あずけてねっと (FcMireTra), installed beside the server's backup
    ''' program.
    ''' </summary>
    Private Const MireTraExeName As String = "FcMireTra_Server.exe"

    ''' <summary>
    ''' あずけてネットのインストール先Exeの完全パスを取得する
    ''' </summary>
    ''' <returns></returns>
    Public Async Function GetServerAzuketeExePathAsync() As Task(Of String)
        '*** BackupHelper.CreateBackupClient()を使用するので
        '*** 常にFcBackupの「最新」を使うようになる

        Dim backupClient = BackupHelper.CreateBackupClient()
        Dim exePath = Await backupClient.GetServerExePathAsync().ConfigureAwait(False)
        ' Nothing means the backup tool reported no server exe path, so callers must check before
        ' running.
        If String.IsNullOrEmpty(exePath) Then
            Return Nothing
        End If
        ' The exe is expected beside the server exe; only the file name changes, e.g.
        ' C:\Tool\Server.exe becomes C:\Tool\ plus MireTraExeName.
        Return IO.Path.Combine(IO.Path.GetDirectoryName(exePath), MireTraExeName)
    End Function

#End Region

#Region "■■■ Execute ■■■"

    ''' <summary>
    ''' あずけてNetをバックアップモードで実行する
    ''' </summary>
    ''' <returns></returns>
    Public Async Function ServerExecuteAzuketeBackupAsync(mireTraPath As String) As Task(Of Boolean)
        Dim afm As New AzuketeBackup()
        Return Await afm.ServerExecuteAsync(mireTraPath, False).ConfigureAwait(False)
    End Function

#End Region

End Module
