Imports System.Data.SqlClient

Partial Friend Class ShellDao

    Public Sub New(factory As FcBackup.ConnectionFactory)
        MyBase.New(factory)
    End Sub

    ''' <summary>Runs one command line on the database server through xp_cmdshell; True for exit code 0.</summary>
    Public Function Execute(commandLine As String) As Boolean
        Using con As SqlConnection = ConnectionFactory.Create(FcMireTra.ConnectionFactory.MasterDatabaseName)
            con.Open()
            Using cmd As New SqlCommand("DECLARE @exitcode int; EXEC @exitcode = master..xp_cmdshell @p0, NO_OUTPUT; SELECT @exitcode;", con)
                cmd.Parameters.AddWithValue("@p0", commandLine)
                Return CInt(cmd.ExecuteScalar()) = 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Has the server run this program's backup (with upload) for the office; the backup file path is logged.
    ''' </summary>
    Public Function ServerBackupToMireTraAsync(jigyoshoNumber As String, backupFilePath As String) As Task(Of Boolean)
        LoggerHelper.Instance.WriteInfo(String.Format("サーバーバックアップを依頼します。（{0} {1}）", jigyoshoNumber, backupFilePath))
        Dim exePath = Reflection.Assembly.GetExecutingAssembly().Location
        Return Task.Run(Function() Execute(String.Format("""{0}"" {1}", exePath, CommandLineParameter.Backup)))
    End Function
End Class
