' Runs the backup batch file through xp_cmdshell on the master database and reports success when
' its exit code is zero.
Option Explicit On
Option Infer Off
Option Strict On

Imports FcMireTra.My.Resources
Imports System.Data.SqlClient
Imports System.Text

Partial Friend Class ShellDao
    Inherits DaoBase

    Public Async Function ExecuteBackup( _
        pathOfFcMireTraBat As String, _
        isSkipUpload As Boolean) As Task(Of Boolean)

        Dim line As String
        ' The path is double-quoted so spaces in it survive. When isSkipUpload is False, the empty
        ' third argument leaves only a trailing space.
        line = String.Format("call ""{0}"" {1} {2}", _
            pathOfFcMireTraBat, _
            CommandLineParameter.Backup, _
            If(isSkipUpload, CommandLineParameter.SkipUpload, ""))
        Dim query As New StringBuilder

        query.AppendLine("DECLARE @exitcode int;")
        query.AppendLine("")
        query.AppendFormat("EXEC @exitcode = master..xp_cmdshell {0}, NO_OUTPUT;", SqlString(line)).AppendLine()
        query.AppendLine("SELECT @exitcode;")

        Dim exitcode As Integer
        ' NO_OUTPUT discards the console lines, so the scalar result is just the selected
        ' @exitcode, unboxed directly to Integer.
        exitcode = DirectCast( _
            Await ExecuteScalarAsync( _
                FcMireTra.ConnectionFactory.MasterDatabaseName, _
                query.ToString).ConfigureAwait(False), Integer)

        Return exitcode = 0
    End Function

End Class
