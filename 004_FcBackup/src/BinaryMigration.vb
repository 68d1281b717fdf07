''' <summary>
''' Moves a database's binary table data to FILESTREAM storage and records completion in the
''' management table. One ConnectionFactory for the server instance is shared by both DAOs.
''' MigrateToFilestreamAsync awaits the data move and only then sets the flag, adding its column
''' first if absent, so a move that throws leaves the flag unset. IsMigrated reads that flag.
''' </summary>
Public Class BinaryMigration
    Public Shared ReadOnly FilestreamFileLogicalName As String = "FileStreamData"

    Private ReadOnly serverInstance_ As String
    Private ReadOnly databaseName_ As String

    Public ReadOnly Property ServerInstance() As String
        Get
            Return serverInstance_
        End Get
    End Property

    Public ReadOnly Property DatabaseName() As String
        Get
            Return databaseName_
        End Get
    End Property

    Friend Overridable Property BinaryTableDao As BinaryTableDao
    Friend Overridable Property KKanriDao As KKanriDao

    Sub New(serverInstance As String, databaseName As String)
        serverInstance_ = serverInstance
        databaseName_ = databaseName

        Dim factory = New ConnectionFactory(serverInstance)
        Me.BinaryTableDao = New BinaryTableDao(factory)
        Me.KKanriDao = New KKanriDao(factory)
    End Sub

    Overridable Async Function MigrateToFilestreamAsync(truncateOld As Boolean) As Task
        Await BinaryTableDao.MigrateToFileStreamAsync(databaseName_, truncateOld)

        SetDoneFlag()
    End Function

    Overridable Function IsMigrated() As Boolean
        Return KKanriDao.IsMigratedToFilestream(databaseName_)
    End Function

    Protected Sub SetDoneFlag()
        KKanriDao.AddBinaryMigrationColumnIfNotExists(databaseName_)
        KKanriDao.SetBinaryMigrationFlag(databaseName_)
    End Sub
End Class
