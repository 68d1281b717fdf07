' Exposes the backup directory setting stored under the appSettings key BackupDir. Reads and
' writes go through the shared AssemblyConfig instance, so every FcBackupConfig sees the same
' value. Setting BackupDir only changes the in-memory configuration, and Save must be called to
' write it to the file.
Option Strict On

Friend Class FcBackupConfig
    ''' <summary> 標準のバックアップディレクトリ </summary>
    Public Shared ReadOnly DefaultBackupDirectory As String = "C:\FirstCareバックアップ"

    Private Shared ReadOnly assemblyConfig_ As AssemblyConfig = AssemblyConfig.Default
    Private Shared ReadOnly defaultInstance_ As FcBackupConfig = New FcBackupConfig()

    Public Shared ReadOnly Property [Default]() As FcBackupConfig
        Get
            Return defaultInstance_
        End Get
    End Property

    ''' <summary> バックアップを行うディレクトリ </summary>
    Public Overridable Property [BackupDir]() As String
        Get
            Return assemblyConfig_.GetAppSettingValue("BackupDir")
        End Get
        Set(value As String)
            assemblyConfig_.SetAppSettingValue("BackupDir", value)
        End Set
    End Property

    ''' <summary> バックアップを行うディレクトリ。設定されていない場合は標準のバックアップディレクトリを返します </summary>
    Public ReadOnly Property [BackupDirOrDefault]() As String
        Get
            Dim dir As String = Me.BackupDir
            ' Nothing, empty or whitespace-only values fall back to DefaultBackupDirectory, and
            ' the stored setting is left unchanged.
            If String.IsNullOrWhiteSpace(dir) Then dir = DefaultBackupDirectory
            Return dir
        End Get
    End Property

    ''' <summary>クラス FcBackupConfig の新しいインスタンスを初期化します</summary>
    Public Sub New()
    End Sub

    Public Sub Save()
        assemblyConfig_.Save()
    End Sub

End Class
