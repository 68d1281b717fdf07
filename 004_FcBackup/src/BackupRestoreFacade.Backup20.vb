Imports System.Data.SqlClient
Imports FcBackup.SimpleBackupper
Imports FCLib
Imports ICSharpCode.SharpZipLib.Zip
Imports log4net
Imports Microsoft.Win32.TaskScheduler

Partial Public Class BackupRestoreFacade


    ''' <summary>
    ''' 旧式バックアップをバックアップ先として選んだ場合の動作。
    ''' </summary>
    Friend Overridable Async Function SaveToTableAsync(parameter As BackupParameter, tempTableName As String) As System.Threading.Tasks.Task
    End Function

End Class
