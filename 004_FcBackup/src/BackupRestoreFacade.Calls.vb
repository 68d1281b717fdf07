Imports FCLib

''' <summary>
''' 014 and 003 hold the facade as a BackupClient and call these members on it.
''' </summary>
Partial Public Class BackupRestoreFacade

    ''' <summary>
    ''' The program's restore operations; the host program sets it once before showing the restore dialog.
    ''' </summary>
    Public Shared Property DomainInvoker As IRestoreDomainInvoker

    ''' <summary>
    ''' The facade talks to the server and instance the program is logged in to (PropRes).
    ''' </summary>
    Public Sub New()
        MyBase.New(If(Reflection.Assembly.GetEntryAssembly(), GetType(BackupRestoreFacade).Assembly), PropRes.SQL_ServerName, PropRes.SQL_Instance)
    End Sub

    ''' <summary>
    ''' 復旧画面を表示する。閉じた結果を返す。
    ''' </summary>
    Public Function ShowRestoreDialogAsync(Optional forceBackup As Boolean = False) As Task(Of ComplateResult)
        If DomainInvoker Is Nothing OrElse String.IsNullOrEmpty(PropRes.SQL_DbName) Then
            Return Task.FromResult(ComplateResult.TargetNotFound)
        End If
        Dim ok = ShowRestoreDialog(DomainInvoker, PropRes.SQL_Instance, PropRes.SQL_DbName, forceBackup)
        Return Task.FromResult(If(ok, ComplateResult.Completed, ComplateResult.Abort))
    End Function

    ''' <summary>
    ''' 既定のバックアップフォルダに、設定 (PropIni) のデータベースをバックアップする。作成したファイルのパスを返す。
    ''' </summary>
    Public Function ExecuteAsync(fcExeVersion As Version) As Task(Of String)
        Dim parameter As New BackupParameter With {
            .InstanceName = PropIni.MSEE_InstanceName,
            .DatabaseName = PropIni.MSEE_DbName,
            .UseDefaultBackupDirectory = True,
            .BackupFileName = BuildBackupFileName(fcExeVersion, PropDB.FC_認証時の事業所番号, PropIni.MSEE_DbName, fc.Is体験版ボタン押下による体験版モード, ""),
            .FirstCareVersion = fcExeVersion
        }
        Return BackupAsync(parameter)
    End Function

End Class

''' <summary>
''' 復旧画面の結果
''' </summary>
Public Enum ComplateResult
    Completed
    Abort
    TargetNotFound
End Enum
