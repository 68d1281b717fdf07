' Describes a SQL Server instance by a "server\instance" string and creates connections to it.
' Server and instance names come from splitting that string on the backslash. IsLocal decides from
' the server part whether the instance runs on this machine, and Create builds an unopened
' SqlConnection for a given database with SQL Server authentication and MARS enabled.
Imports System.Data.SqlClient

''' <summary>
''' SQL Server DB接続プロパティクラス
''' </summary>
Partial Friend Class ConnectionFactory
    Public Shared ReadOnly MasterDatabaseName As String = "master"

    ''' <summary>SQL Serverインスタンス名</summary>
    Private ReadOnly serverInstance_ As String


    ''' <summary>SQL Serverインスタンス名ゲッター</summary>
    Public ReadOnly Property ServerInstance As String
        Get
            Return serverInstance_
        End Get
    End Property

    ''' <summary>SQL Serverコンピュータ名</summary>
    Public ReadOnly Property ServerName As String
        Get
            ' Without a backslash, Split returns one element, so ServerName and InstanceName are
            ' both the whole string; "HOST\SQLEXPRESS" gives HOST and SQLEXPRESS.
            Return serverInstance_.Split("\"c).First()
        End Get
    End Property

    ''' <summary>SQL Serverインスタンス名</summary>
    Public ReadOnly Property InstanceName As String
        Get
            Return serverInstance_.Split("\"c).Last()
        End Get
    End Property

    ''' <summary>
    ''' Localhostの場合のみTrue
    ''' </summary>
    Public ReadOnly Property IsLocal As Boolean
        Get
            ' Checks run from cheapest to costliest: empty server, local aliases, this computer's
            ' name, then IP literals. Host names other than this computer's are never resolved, so
            ' another name for this machine returns False.
            If String.IsNullOrWhiteSpace(ServerName) Then
                Return True
            End If
            If ServerName = "." OrElse String.Equals(ServerName, "(local)", StringComparison.OrdinalIgnoreCase) OrElse
                String.Equals(ServerName, "localhost", StringComparison.OrdinalIgnoreCase) Then
                Return True
            End If
            ' コンピュータ名称に一致する場合
            If String.Equals(ServerName, My.Computer.Name, StringComparison.OrdinalIgnoreCase) Then
                Return True
            End If

            ' ループバックアドレスの場合
            Dim ipAddress As System.Net.IPAddress = Nothing
            If System.Net.IPAddress.TryParse(ServerName, ipAddress) Then
                If System.Net.IPAddress.IsLoopback(ipAddress) Then
                    Return True
                End If

                Dim hostAddress As System.Net.IPAddress
                For Each hostAddress In System.Net.Dns.GetHostAddresses(System.Net.Dns.GetHostName())
                    If ipAddress.Equals(hostAddress) Then
                        Return True
                    End If
                Next
            End If

            ' 以上のいずれでもない場合
            Return False
        End Get
    End Property

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="serverInstance">SQL Serverインスタンス名</param>
    Public Sub New(serverInstance As String)
        serverInstance_ = serverInstance
    End Sub

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="server">SQL Serverコンピュータ名</param>
    ''' <param name="instanceName">インスタンス名</param>
    Public Sub New(server As String, instanceName As String)
        ' A Nothing server becomes ".", so New(Nothing, "SQLEXPRESS") yields ".\SQLEXPRESS".
        Me.New(String.Format("{0}\{1}", If(server, "."), instanceName))
    End Sub

    ''' <summary>
    ''' SQL Server接続文字列クラスの生成
    ''' </summary>
    ''' <param name="databaseName">接続するデータベース</param>
    ''' <returns>SQL Server接続文字列クラス</returns>
    Public Overridable Function Create(databaseName As String) As SqlConnection
        ' The connection is returned unopened, and the caller opens and disposes it; Overridable
        ' lets a subclass replace how connections are built.
        Dim builder As SqlConnectionStringBuilder = New SqlConnectionStringBuilder()
        builder.DataSource = serverInstance_
        builder.InitialCatalog = databaseName
        builder.UserID = "sa"
        builder.Password = FCLibAccess.DB_PASSWORD
        ' MARS lets several commands on one connection keep result sets open at the same time.
        builder.MultipleActiveResultSets = True
        Return New SqlConnection(builder.ToString())
    End Function

End Class
