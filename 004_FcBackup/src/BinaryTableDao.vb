' Moves binary data from older SQL Server tables into FILESTREAM tables and can then empty the old
' tables. MigrateToFileStreamAsync sets the order. First, the table-creation batch runs so that
' the copy targets exist. Next, ConvertToFilestreamRowsAsync copies rows on one connection and
' transaction. Last, the old tables are truncated only when truncateOld is set. Connections come
' from the ConnectionFactory held by DaoBase, progress and row counts go to LoggerHelper through
' WriteInfo, and FcStringToBytes rebuilds bytes from hexadecimal text.
Partial Friend Class BinaryTableDao
    Inherits DaoBase

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="connectionFactory">DB接続文字列</param>
    Public Sub New(connectionFactory As ConnectionFactory)
        ' The factory is kept by DaoBase and used as Me.ConnectionFactory.
        MyBase.New(connectionFactory)
    End Sub

    ''' <summary>
    ''' Filestreamテーブルの作成
    ''' </summary>
    Public Overridable Sub CreateFilestreamTablesIfNotExists(databaseName As String)
        ' Each table is created only when no table of that name exists in any schema. An existing
        ' table is never altered. FILESTREAM needs the FILESTREAM_GROUP filegroup and a
        ' uniqueidentifier ROWGUIDCOL column with a unique or primary key constraint, which FS_ID
        ' provides. 更新キー defaults to NEWID(), and the copy methods read that value back through
        ' OUTPUT.
        Dim sql = New System.Text.StringBuilder()
        ' T_バイナリ_FS keeps ファイル名 and キー next to the data, so each stored file stays paired with its
        ' name and lookup key.
        sql.AppendLine("IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = N'T_バイナリ_FS')")
        sql.AppendLine("BEGIN")
        sql.AppendLine("CREATE TABLE [dbo].[T_バイナリ_FS] (")
        sql.AppendLine("    [レコード削除情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [レコード更新情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [更新キー] [uniqueidentifier] Default(NewID()) NOT NULL,")
        sql.AppendLine("    [更新ユーザー情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [レコード作成情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [ファイル名] [varchar] (Max) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [キー] [varchar] (500) COLLATE Japanese_CI_AS NULL ,")
        ' データ is this table's only FILESTREAM column, so its contents are stored in
        ' FILESTREAM_GROUP and not in the row pages.
        sql.AppendLine("    [データ] [varbinary](max) FILESTREAM NULL ,")
        sql.AppendLine("    [FS_ID] [uniqueidentifier] ROWGUIDCOL Default(NewID()) NOT NULL, ")
        sql.AppendLine("    CONSTRAINT [PK_T_バイナリ_FS] PRIMARY KEY CLUSTERED (")
        sql.AppendLine("        [FS_ID] ASC")
        ' The clustered key and the table both name FILESTREAM_GROUP, so the index and the table
        ' agree on where FILESTREAM data is placed.
        sql.AppendLine("    ) ON [PRIMARY] FILESTREAM_ON [FILESTREAM_GROUP]")
        sql.AppendLine(") ON [PRIMARY] FILESTREAM_ON [FILESTREAM_GROUP]")
        sql.AppendLine("END;")
        ' Both upload tables have identical columns, with データ情報 as the FILESTREAM column. This
        ' matches ConvertToFilestreamRowsAsync, which copies both sources through the same
        ' CopyKUploadRowsAsync.
        sql.AppendLine("IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = N'K_アップロード_FS')")
        sql.AppendLine("BEGIN")
        sql.AppendLine("CREATE TABLE [dbo].[K_アップロード_FS] (")
        sql.AppendLine("    [レコード削除情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [レコード更新情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [更新キー] [uniqueidentifier] Default(NewID()) NOT NULL,")
        sql.AppendLine("    [更新ユーザー情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [レコード作成情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [データ情報] [varbinary](max) FILESTREAM NULL ,")
        sql.AppendLine("    [FS_ID] [uniqueidentifier] ROWGUIDCOL Default(NewID()) NOT NULL, ")
        sql.AppendLine("    CONSTRAINT [PK_K_アップロード_FS] PRIMARY KEY CLUSTERED (")
        sql.AppendLine("        [FS_ID] ASC")
        sql.AppendLine("    ) ON [PRIMARY] FILESTREAM_ON [FILESTREAM_GROUP]")
        sql.AppendLine(") ON [PRIMARY] FILESTREAM_ON [FILESTREAM_GROUP]")
        sql.AppendLine("END;")
        sql.AppendLine("IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = N'K_アップロード_常駐ソフト_FS')")
        sql.AppendLine("BEGIN")
        sql.AppendLine("CREATE TABLE [dbo].[K_アップロード_常駐ソフト_FS] (")
        sql.AppendLine("    [レコード削除情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [レコード更新情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [更新キー] [uniqueidentifier] Default(NewID()) NOT NULL,")
        sql.AppendLine("    [更新ユーザー情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [レコード作成情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [データ情報] [varbinary](max) FILESTREAM NULL ,")
        sql.AppendLine("    [FS_ID] [uniqueidentifier] ROWGUIDCOL Default(NewID()) NOT NULL, ")
        sql.AppendLine("    CONSTRAINT [PK_K_アップロード_常駐ソフト_FS] PRIMARY KEY CLUSTERED (")
        sql.AppendLine("        [FS_ID] ASC")
        sql.AppendLine("    ) ON [PRIMARY] FILESTREAM_ON [FILESTREAM_GROUP]")
        sql.AppendLine(") ON [PRIMARY] FILESTREAM_ON [FILESTREAM_GROUP]")
        sql.AppendLine("END;")
        ' The leaflet table keeps the source columns and stores 画像 as FILESTREAM.
        sql.AppendLine("IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = N'T_EPARKお薬手帳連携_くすりのしおり情報_FS')")
        sql.AppendLine("BEGIN")
        sql.AppendLine("CREATE TABLE [dbo].[T_EPARKお薬手帳連携_くすりのしおり情報_FS] (")
        ' Unlike the other tables, 更新キー comes first here and the record columns come last, so
        ' statements that rely on column position must follow this order.
        sql.AppendLine("	[更新キー] [uniqueidentifier] Default(NewID()) NOT NULL ,")
        sql.AppendLine("	[お薬手帳ID] [int] NULL ,")
        sql.AppendLine("	[RP番号] [int] NULL ,")
        sql.AppendLine("	[薬品コード種別] [int] NULL ,")
        sql.AppendLine("	[薬品コード] [varchar](20) NULL ,")
        sql.AppendLine("	[レコード番号] [int] NULL ,")
        sql.AppendLine("	[ヘッダー] [varchar](1000) NULL ,")
        sql.AppendLine("	[製品名] [varchar](255) NULL ,")
        sql.AppendLine("	[製品名_16進文字列] [varchar](1020) NULL ,")
        sql.AppendLine("	[製造販売者] [varchar](255) NULL ,")
        sql.AppendLine("	[製造販売者_16進文字列] [varchar](1020) NULL ,")
        sql.AppendLine("	[画像] [varbinary] (max) FILESTREAM NULL ,")
        sql.AppendLine("	[効能] [varchar](4000) NULL ,")
        sql.AppendLine("	[使用上の注意] [varchar](1000) NULL ,")
        sql.AppendLine("	[主成分_日本語] [varchar](1200) NULL ,")
        sql.AppendLine("	[主成分_英語] [varchar](1200) NULL ,")
        sql.AppendLine("	[剤型テキスト] [varchar](1000) NULL ,")
        sql.AppendLine("	[シート記載] [varchar](1000) NULL ,")
        sql.AppendLine("	[用法・用量] [varchar](MAX) NULL ,")
        sql.AppendLine("	[生活上の注意] [varchar](4000) NULL ,")
        sql.AppendLine("	[副作用] [varchar](MAX) NULL ,")
        sql.AppendLine("	[保管方法その他] [varchar](4000) NULL ,")
        sql.AppendLine("	[フッタ] [varchar](1000) NULL ,")
        sql.AppendLine("	[ログ更新情報] [varchar] (1000) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("	[更新ユーザー情報] [varchar](50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("	[レコード作成情報] [varchar](50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("	[レコード更新情報] [varchar](50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("	[レコード削除情報] [varchar](50) COLLATE Japanese_CI_AS NULL ,")
        ' FS_ID is the ROWGUIDCOL and primary key that FILESTREAM requires, added after the copied
        ' columns.
        sql.AppendLine("    [FS_ID] [uniqueidentifier] ROWGUIDCOL DEFAULT(NEWID()) NOT NULL, ")
        sql.AppendLine("    CONSTRAINT [PK_T_EPARKお薬手帳連携_くすりのしおり情報_FS] PRIMARY KEY CLUSTERED (")
        sql.AppendLine("        [FS_ID] ASC")
        sql.AppendLine("    ) ON [PRIMARY] FILESTREAM_ON [FILESTREAM_GROUP]")
        sql.AppendLine(") ON [PRIMARY] FILESTREAM_ON [FILESTREAM_GROUP]")
        sql.AppendLine("END;")
        ' This log table has no FILESTREAM column and is created in the same batch as the others.
        sql.AppendLine("IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = N'K_あずけてねっと_ログ')")
        sql.AppendLine("BEGIN")
        sql.AppendLine("CREATE TABLE [dbo].[K_あずけてねっと_ログ] (")
        sql.AppendLine("    [レコード削除情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [レコード更新情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [更新キー] [uniqueidentifier] Default(NewID()) NOT NULL ,")
        sql.AppendLine("    [更新ユーザー情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [レコード作成情報] [varchar] (50) COLLATE Japanese_CI_AS NULL ,")
        sql.AppendLine("    [開始日時] [datetime] NULL ,")
        sql.AppendLine("    [終了日時] [datetime] NULL ,")
        sql.AppendLine("    [終了コード] [int] NULL ,")
        sql.AppendLine("    [エラー内容] [varchar] (max) COLLATE Japanese_CI_AS NULL ")
        sql.AppendLine(") ON [PRIMARY]")
        sql.AppendLine("END;")

        ' All CREATE statements run as one batch.
        ExecuteNonQuery(databaseName, sql.ToString())
    End Sub

    ''' <summary>
    ''' T_バイナリをT_バイナリ_FS
    ''' K_アップロードをK_アップロード_FSにコピー
    ''' K_アップロード_常駐ソフトをK_アップロード_常駐ソフト_FSにコピー
    ''' </summary>
    Public Overridable Async Function ConvertToFilestreamRowsAsync(databaseName As String) As Task
        ' The counts are logged only after Commit. A failure in any copy leaves all four tables
        ' unchanged, because the transaction is disposed without Commit.
        Dim binaryCount = 0
        ' Each counter stays 0 until its copy returns. A copy that finds no rows therefore still
        ' logs 0件.
        Dim okusuriShioriCount = 0
        Dim uploadCount = 0
        Dim uploadJyoccyuCount = 0
        ' Stays Nothing until the source upload table name is resolved inside the transaction.
        Dim oldUploadTableName As String = Nothing
        ' The connection targets the named database and is opened before the transaction begins,
        ' because BeginTransaction needs an open connection.
        Using connection = Await SuperAdministratorDao.CreateDefaultConnection(Me.ConnectionFactory, databaseName)
            Await connection.OpenAsync()
            ' All four copies share one transaction, so they commit together or not at all.
            Using transaction = connection.BeginTransaction()
                ' ベースデータベースから移行時は名前の違うテーブルがある
                oldUploadTableName = Me.GetFilestreamTableName(connection, transaction, "K_アップロード")
                ' The resolved name appears in the log, so the log shows which upload table was
                ' the source.
                Me.WriteInfo("{0}データ移行処理", oldUploadTableName)
                ' The resolved name is passed as the source. For example, a database that has only
                ' K_アップロード_施設系 is copied from that table.
                uploadCount = Await Me.CopyKUploadRowsAsync(connection, transaction, oldUploadTableName)

                Me.WriteInfo("K_アップロード_常駐ソフトデータ移行処理")
                ' This source has no _施設系 fallback; its name is passed as written.
                uploadJyoccyuCount = Await Me.CopyKUploadRowsAsync(connection, transaction, "K_アップロード_常駐ソフト")

                Me.WriteInfo("T_バイナリデータ移行処理")
                ' The remaining copies run only if the earlier ones returned, because an exception
                ' leaves the Using blocks before Commit.
                binaryCount = Await Me.CopyTBinaryRowsAsync(connection, transaction)

                Me.WriteInfo("T_EPARKお薬手帳連携_くすりのしおり情報データ移行処理")

                ' Runs last inside the transaction, so a failure here still undoes the three
                ' copies before it.
                okusuriShioriCount = Await Me.CopyTOkusuriShioriRowsAsync(connection, transaction)

                ' Commit is the only point where the copied rows become permanent.
                transaction.Commit()
            End Using
        End Using
        ' The logs run after both Using blocks close. When an exception escapes, none of these
        ' count lines are written.
        Me.WriteInfo("{0}件 移行 (T_バイナリ)", binaryCount)
        Me.WriteInfo("{0}件 移行 (T_EPARKお薬手帳連携_くすりのしおり情報)", okusuriShioriCount)
        Me.WriteInfo("{0}件 移行 ({1})", uploadCount, oldUploadTableName)
        Me.WriteInfo("{0}件 移行 (K_アップロード_常駐ソフト)", uploadJyoccyuCount)
    End Function








    ''' <summary>
    ''' FILESTREAM テーブルを作り、旧テーブルの行を移し、指定があれば旧テーブルを空にする
    ''' </summary>
    Public Overridable Async Function MigrateToFileStreamAsync(databaseName As String, truncateOld As Boolean) As Task
        ' Must run before the copy so that every target table exists. Existing tables are left as
        ' they are.
        CreateFilestreamTablesIfNotExists(databaseName)
        ' Awaited before the truncate step, so a failed copy throws here and the old tables are
        ' never emptied.
        Await ConvertToFilestreamRowsAsync(databaseName)
        ' Truncation is opt-in. With False, the old rows remain next to their FILESTREAM copies.
        If truncateOld Then TruncateOldBinaryTables(databaseName)
    End Function

    ''' <summary>
    ''' 移行元のテーブル名。ベースデータベースには施設系の名前で置かれている場合がある
    ''' </summary>
    Protected Function GetFilestreamTableName(connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction, tableName As String) As String
        ' The plain name is tried first and the _施設系 name second. When both exist, the plain name
        ' wins.
        For Each candidate In {tableName, tableName & "_施設系"}
            ' Blocks on the async check while still inside the caller's transaction, so the check
            ' sees the same connection state as the copies.
            If TableExistsAsync(connection, transaction, candidate).GetAwaiter().GetResult() Then Return candidate
        Next
        ' When neither table exists, the plain name is returned unchanged, and the copy works
        ' against that name.
        Return tableName
    End Function

    ''' <summary>
    ''' args fill the numbered placeholders. For example, "{0}件 移行 (T_バイナリ)" with 12 logs "12件 移行
    ''' (T_バイナリ)".
    ''' </summary>
    Protected Sub WriteInfo(format As String, ParamArray args As Object())
        LoggerHelper.Instance.WriteInfo(String.Format(format, args))
    End Sub

    ''' <summary>
    ''' T_バイナリ is always truncated. The leaflet table is truncated only if it exists.
    ''' </summary>
    Public Overridable Sub TruncateOldBinaryTables(databaseName As String)
        ' The batch starts with T_バイナリ alone and grows only if the leaflet table is found. The
        ' upload source tables are never part of it.
        Dim sql = New Text.StringBuilder()
        sql.AppendLine("TRUNCATE TABLE")
        sql.AppendLine("  [T_バイナリ]")
        sql.AppendLine(";")
        ' The existence check uses its own connection, which is closed before the batch runs
        ' through ExecuteNonQuery.
        Using connection = Me.ConnectionFactory.Create(databaseName)
            connection.Open()
            ' Nothing is passed as the transaction because this check runs on a plain connection
            ' with no open transaction.
            If TableExistsAsync(connection, Nothing, "T_EPARKお薬手帳連携_くすりのしおり情報").GetAwaiter().GetResult() Then
                sql.AppendLine("TRUNCATE TABLE")
                sql.AppendLine("  [T_EPARKお薬手帳連携_くすりのしおり情報]")
                sql.AppendLine(";")
            End If
        End Using

        ' Runs one or two TRUNCATE statements in a single call, depending on the check above.
        ExecuteNonQuery(databaseName, sql.ToString())
    End Sub


    ''' <summary>
    ''' Two hex digits make one byte, for example "0AFF" gives {&amp;H0A, &amp;HFF}. An empty string
    ''' gives an empty array. An odd length overruns the array on the last digit.
    ''' </summary>
    Private Shared Function FcStringToBytes(ByVal fcString As String) As Byte()

        'FCの常駐ソフトが16進文字列に変換して保存するデータを
        '元のバイナリデータに復元する

        Dim mData(2047) As Byte
        ' Starts at -1 because it is incremented before each write, so the first byte lands at
        ' index 0.
        Dim insertIndex As Integer = -1

        ' Fix drops the fraction of half the length. For "0AFF", 4 / 2 = 2, which gives indices 0
        ' to 1.
        ReDim mData(CInt(Fix(fcString.Length / 2)) - 1)
        ' i walks 0, 2, 4, and so on, and Mid is 1-based, hence i + 1. For "0AFF" this reads "0A"
        ' and then "FF".
        For i As Integer = 0 To fcString.Length - 1 Step 2
            insertIndex += 1
            ' Base-16 conversion accepts upper or lower case. A pair with a non-hex character
            ' throws a FormatException instead of producing a byte.
            mData(insertIndex) = Convert.ToByte(Mid(fcString, i + 1, 2), 16)
        Next i

        ' The result has exactly one byte per two characters of input.
        Return mData
    End Function

End Class
