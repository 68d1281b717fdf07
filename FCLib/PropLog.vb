Imports System.IO
Imports System.Text

''' <summary>
''' The program's text logs, in the Log folder beside the EXE, one file a day (FirstCareLog_yyyyMMdd.txt);
''' SQL Server start-up notes go to SqlLog_yyyyMMdd.txt. Lines carry the time, the computer and the login user.
''' </summary>
Public Module PropLog
    Private ReadOnly mLock As New Object
    Private mErrCatchMsg As String = ""
    ''' <summary>How many days of logs CleanupLogText keeps.</summary>
    Public Const 保存日数 As Integer = 31

    Public ReadOnly Property LogFolder As String
        Get
            Return Global.FCLib.fc.fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("Log")
        End Get
    End Property

    Private Sub Append(ByVal prefix As String, ByVal text As String)
        Try
            SyncLock mLock
                If Not Directory.Exists(LogFolder) Then Directory.CreateDirectory(LogFolder)
                Dim file As String = Path.Combine(LogFolder, prefix & "_" & Date.Now.ToString("yyyyMMdd") & ".txt")
                Dim line As String = Date.Now.ToString("yyyy/MM/dd HH:mm:ss") & vbTab & Environment.MachineName & vbTab & PropRes.LoginUserId & vbTab & text
                IO.File.AppendAllText(file, line & vbCrLf, Encoding.Default)
            End SyncLock
        Catch ex As IOException
            Debug.WriteLine(text)
        Catch ex As UnauthorizedAccessException
            Debug.WriteLine(text)
        End Try
    End Sub

    Public Sub WriteTextLog(ByVal text As String)
        Append("FirstCareLog", text)
    End Sub
    ''' <summary>Debug notes: written only when FirstCare.ini [Debug] ログ出力=1 or in a debug run.</summary>
    Public Sub Debugログ出力(ByVal text As String)
        Debug.WriteLine(text)
        If PropIni.IsDebug_ログ出力 OrElse Global.FCLib.fc.fc._IsDebug() Then Append("DebugLog", text)
    End Sub
    Public Sub Debug週間計画書Log(ByVal text As String)
        Debugログ出力("[週間計画書] " & text)
    End Sub
    Public Sub ExceptionLog(ByVal text As String)
        Append("FirstCareLog", "[Exception] " & text)
    End Sub
    ''' <summary>An error caught in a handler; setting it writes it to the log.</summary>
    Public Property ErrCatchMsg As String
        Get
            Return mErrCatchMsg
        End Get
        Set(value As String)
            mErrCatchMsg = value
            Append("FirstCareLog", "[Error] " & value)
        End Set
    End Property
    ''' <summary>A line with a kind (E error, W warning, I information), a title and where it came from.</summary>
    Public Sub PutLog(ByVal kind As String, ByVal title As String, ByVal text As String, Optional ByVal source As String = "")
        Append("FirstCareLog", "[" & kind & "] " & title & vbTab & text & If(source = "", "", vbTab & source))
    End Sub
    ''' <summary>SQL Server start-up notes; isAlsoMain also writes them to the main log.</summary>
    Public Sub SqlLogPut(ByVal text As String, Optional ByVal isAlsoMain As Boolean = False)
        Append("SqlLog", text)
        If isAlsoMain Then WriteTextLog(text)
    End Sub
    ''' <summary>The text cut to the given number of Shift_JIS bytes, a half-cut double-byte character dropped.</summary>
    Public Function midByte(ByVal text As String, ByVal byteLength As Integer) As String
        Return Global.FCLib.fc.fc.s文字関係.Mid_半角文字数指定(text, byteLength, False)
    End Function
    ''' <summary>Deletes log files older than 保存日数 days.</summary>
    Public Sub CleanupLogText()
        Try
            If Not Directory.Exists(LogFolder) Then Exit Sub
            For Each f As String In Directory.GetFiles(LogFolder, "*.txt")
                If IO.File.GetLastWriteTime(f) < Date.Now.AddDays(-保存日数) Then IO.File.Delete(f)
            Next
        Catch ex As IOException
            Debug.WriteLine(ex.Message)
        End Try
    End Sub
End Module
