''' <summary>
''' The switches of FcMireTra.exe (Program.Main reads them; the scheduled task and ShellDao pass Backup/SkipUpload).
''' </summary>
Friend NotInheritable Class CommandLineParameter
    ''' <summary>Back up the database and upload the file.</summary>
    Public Const Backup As String = "Backup"
    ''' <summary>With Backup: keep the file local.</summary>
    Public Const SkipUpload As String = "SkipUpload"
    ''' <summary>With Backup: show the progress form.</summary>
    Public Const ShowProgress As String = "ShowProgress"
    ''' <summary>Open the setting form (mail notice, schedule).</summary>
    Public Const Setting As String = "Setting"
    ''' <summary>Move the backup time of FCTool.ini into the scheduled task.</summary>
    Public Const SettingMigration As String = "SettingMigration"
    ''' <summary>Delete the scheduled task.</summary>
    Public Const DeleteTask As String = "DeleteTask"
    ''' <summary>Run without the licence check.</summary>
    Public Const SkipLicenseValidation As String = "SkipLicenseValidation"
End Class
