' Moves a daily backup time from the legacy ini file into a scheduled task named BackupToMireTra.
' The task runs this assembly with the Backup parameter. It returns False without changes when no
' time is stored or the task already exists. Otherwise it saves the task, clears the ini value and
' returns True.
Imports FCLib

Friend Class AzuketeSettingMigration

    ''' <summary>
    ''' Version6.1からバージョンアップした際に、
    ''' 以下の移行処理が必要な為、fc.iniのバックアップ時刻をスケジュールタスクへ移行します
    ''' 
    ''' * バックアップデータを取得したい時刻情報をfc.iniファイルから取得し、
    '''   スケジュールタスクへ登録し、fc.iniへは保存しない。
    ''' 
    ''' ファイルが存在しない場合は、本メソッドは呼ばれないため、
    ''' 本メソッドの途中でfc.iniファイルの存在チェックは行わない。
    ''' </summary>
    ''' <returns>移行処理を行った為、fc.iniに指定されていたバックアップ時刻をスケジュールタスクへ登録を行った場合、True</returns>
    Public Overridable Function MigrateFromFcToolIni() As Boolean

        Dim assemblyLocation As String = Reflection.Assembly.GetExecutingAssembly().Location
        Dim backupTime As TimeSpan? = LagacyFcToolIni.Instance.GetBackupTime()

        If backupTime Is Nothing Then
            Return False
        End If

        Using scheduler = New FcBackup.BackupScheduler()

            If scheduler.TaskExists("BackupToMireTra") Then
                Return False
            End If

            ' The start is today's date plus the stored time, e.g. 02:30 gives today at 02:30. The
            ' ini value is cleared only after this save.
            scheduler.SaveDailyTask("BackupToMireTra", assemblyLocation, CommandLineParameter.Backup, DateTime.Today.Add(backupTime.Value))

            ' fc.iniのほうに保存されていたバックアップ時刻を削除する
            LagacyFcToolIni.Instance.SetBackupTime(Nothing)
        End Using

        Return True
    End Function

End Class
