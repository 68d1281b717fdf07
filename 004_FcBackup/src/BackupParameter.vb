' Holds the settings for one backup run: the SQL instance and database, the target directory and
' file name, and the program version. Some values are derived rather than stored. LocalSqlInstance
' prefixes ".\" to InstanceName, so "X" becomes ".\X". EncryptPassword is read from FCLibAccess on
' each access. BackupFullPath splits into and joins from BackupDirectory and BackupFileName.
Imports System.IO

Public Class BackupParameter
    Public Property InstanceName As String
    Public ReadOnly Property LocalSqlInstance As String
        Get
            Return $".\{InstanceName}"
        End Get
    End Property
    Public Property DatabaseName As String
    Public ReadOnly Property EncryptPassword As String
        Get
            Return FCLibAccess.DB_PASSWORD
        End Get
    End Property
    Public Property UseDefaultBackupDirectory As Boolean
    Friend Property BackupDirectory As String
    Public Property BackupFileName As String
    ''' <summary>
    ''' ローカルバックアップディレクトリ下の空き領域をゲットするだけに使われることに注意する。
    ''' </summary>
    Friend Property BackupFullPath As String
        Get
            If String.IsNullOrEmpty(BackupDirectory) Then
                Throw New Exception("バックアップディレクトリが設定されていません。")
            End If

            Return Path.Combine(BackupDirectory, BackupFileName)
        End Get
        Set(value As String)
            BackupDirectory = Path.GetDirectoryName(value)
            BackupFileName = Path.GetFileName(value)
        End Set
    End Property

    Public Property FirstCareVersion As Version

    ''' <summary>014 names the program's version VeltaTixVersion: the same value as FirstCareVersion.</summary>
    Public Property VeltaTixVersion As Version
        Get
            Return FirstCareVersion
        End Get
        Set(value As Version)
            FirstCareVersion = value
        End Set
    End Property

End Class
