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
        sql.AppendLine("    [データ] [varbinary](max) FILESTREAM NULL ,")
        sql.AppendLine("    [FS_ID] [uniqueidentifier] ROWGUIDCOL Default(NewID()) NOT NULL, ")
        sql.AppendLine("    CONSTRAINT [PK_T_バイナリ_FS] PRIMARY KEY CLUSTERED (")
        sql.AppendLine("        [FS_ID] ASC")
        sql.AppendLine("    ) ON [PRIMARY] FILESTREAM_ON [FILESTREAM_GROUP]")
        sql.AppendLine(") ON [PRIMARY] FILESTREAM_ON [FILESTREAM_GROUP]")
        sql.AppendLine("END;")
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
        Dim okusuriShioriCount = 0
        Dim uploadCount = 0
        Dim uploadJyoccyuCount = 0
        Dim oldUploadTableName As String = Nothing
        Using connection = Await SuperAdministratorDao.CreateDefaultConnection(Me.ConnectionFactory, databaseName)
            Await connection.OpenAsync()
            ' All four copies share one transaction, so they commit together or not at all.
            Using transaction = connection.BeginTransaction()
                ' ベースデータベースから移行時は名前の違うテーブルがある
                oldUploadTableName = Me.GetFilestreamTableName(connection, transaction, "K_アップロード")
                Me.WriteInfo("{0}データ移行処理", oldUploadTableName)
                uploadCount = Await Me.CopyKUploadRowsAsync(connection, transaction, oldUploadTableName)

                Me.WriteInfo("K_アップロード_常駐ソフトデータ移行処理")
                uploadJyoccyuCount = Await Me.CopyKUploadRowsAsync(connection, transaction, "K_アップロード_常駐ソフト")

                Me.WriteInfo("T_バイナリデータ移行処理")
                binaryCount = Await Me.CopyTBinaryRowsAsync(connection, transaction)

                Me.WriteInfo("T_EPARKお薬手帳連携_くすりのしおり情報データ移行処理")

                okusuriShioriCount = Await Me.CopyTOkusuriShioriRowsAsync(connection, transaction)

                transaction.Commit()
            End Using
        End Using
        Me.WriteInfo("{0}件 移行 (T_バイナリ)", binaryCount)
        Me.WriteInfo("{0}件 移行 (T_EPARKお薬手帳連携_くすりのしおり情報)", okusuriShioriCount)
        Me.WriteInfo("{0}件 移行 ({1})", uploadCount, oldUploadTableName)
        Me.WriteInfo("{0}件 移行 (K_アップロード_常駐ソフト)", uploadJyoccyuCount)
    End Function

    ''' <summary>
    ''' T_バイナリ_FS 移行
    ''' </summary>
    ''' <param name="connection"></param>
    ''' <param name="transaction"></param>
    ''' <returns></returns>
    Public Overridable Async Function CopyTBinaryRowsAsync(connection As SqlClient.SqlConnection,
                                                           transaction As SqlClient.SqlTransaction) As Task(Of Integer)

        ' Rows are read in 更新キー order. The FS rows get new keys from NEWID(); the source key is
        ' not copied.
        Dim sql = "
        SELECT
            [更新キー],
            [ファイル名],
            [キー],
            [データ],
            [更新ユーザー情報],
            [レコード作成情報] COLLATE DATABASE_DEFAULT AS [レコード作成情報],
            [レコード更新情報] COLLATE DATABASE_DEFAULT AS [レコード更新情報],
            [レコード削除情報] COLLATE DATABASE_DEFAULT AS [レコード削除情報]
        FROM
            [T_バイナリ]
        ORDER BY
            [更新キー]
        "

        Dim rowsCopied = 0

        Using command = New SqlClient.SqlCommand(sql, connection, transaction)
            Using reader = Await command.ExecuteReaderAsync()
                Dim insertSql = "
                    INSERT INTO [dbo].[{0}] (
                        [レコード作成情報], [更新ユーザー情報], [ファイル名], [キー]
                    ) OUTPUT INSERTED.[更新キー] VALUES(
                        @CreateInfo, @UpdateUser, @FileName, @Key
                    );"
                Dim updateSql = "
                    UPDATE [dbo].[{0}] SET
                       [データ] =  @Data
                    WHERE
                        [更新キー] = @UpdateKey;"
                While Await reader.ReadAsync()
                    ' The row is inserted without data to obtain its new 更新キー. The binary value is
                    ' then set by that key.
                    Using insertCommand = New SqlClient.SqlCommand(String.Format(insertSql, "T_バイナリ_FS"), connection, transaction)
                        insertCommand.Parameters.AddWithValue("@CreateInfo", reader("レコード作成情報"))
                        insertCommand.Parameters.AddWithValue("@UpdateUser", reader("更新ユーザー情報"))
                        insertCommand.Parameters.AddWithValue("@FileName", reader("ファイル名"))
                        insertCommand.Parameters.AddWithValue("@Key", reader("キー"))
                        Dim updatekey = CType(Await insertCommand.ExecuteScalarAsync(), Guid)

                        Using updateCommand = New SqlClient.SqlCommand(String.Format(updateSql, "T_バイナリ_FS"), connection, transaction)
                            updateCommand.Parameters.Add(New SqlClient.SqlParameter("@UpdateKey", updatekey))
                            ' A size of -1 means varbinary(max). DBNull from the reader stays NULL
                            ' in the target.
                            updateCommand.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.VarBinary, -1) With {.Value = reader("データ")})
                            ' This command runs while the reader on the same connection is still
                            ' open, which needs MultipleActiveResultSets on the connection.
                            updateCommand.ExecuteNonQuery()
                        End Using
                    End Using

                    rowsCopied += 1
                End While
            End Using
        End Using


        Return rowsCopied
    End Function


    ''' <summary>
    ''' T_EPARKお薬手帳連携_くすりのしおり情報_FS 移行
    ''' </summary>
    ''' <param name="connection"></param>
    ''' <param name="transaction"></param>
    ''' <returns></returns>
    Public Overridable Async Function CopyTOkusuriShioriRowsAsync(connection As SqlClient.SqlConnection,
                                                           transaction As SqlClient.SqlTransaction) As Task(Of Integer)

        ' The XML literal only holds the SQL text, and .Value returns it as a string.
        Dim sql = <sql>
                    SELECT
                        [お薬手帳ID],
                        [RP番号],
                        [薬品コード種別],
                        [薬品コード],
                        [レコード番号],
                        [ヘッダー],
                        [製品名],
                        [製品名_16進文字列],
                        [製造販売者],
                        [製造販売者_16進文字列],
                        [画像],
                        [効能],
                        [使用上の注意],
                        [主成分_日本語],
                        [主成分_英語],
                        [剤型テキスト],
                        [シート記載],
                        [用法・用量],
                        [生活上の注意],
                        [副作用],
                        [保管方法その他],
                        [フッタ],
                        [ログ更新情報],
                        [更新ユーザー情報],
                        [レコード作成情報] COLLATE DATABASE_DEFAULT AS [レコード作成情報],
                        [レコード更新情報] COLLATE DATABASE_DEFAULT AS [レコード更新情報],
                        [レコード削除情報] COLLATE DATABASE_DEFAULT AS [レコード削除情報]
                    FROM
                        [T_EPARKお薬手帳連携_くすりのしおり情報]
                    ORDER BY
                        [更新キー]
                  </sql>.Value

        Dim rowsCopied = 0

        Using command = New SqlClient.SqlCommand(sql, connection, transaction)
            Using reader = Await command.ExecuteReaderAsync()
                Dim insertSql = "
                    INSERT INTO [dbo].[{0}] (
                        [レコード作成情報], [更新ユーザー情報], [お薬手帳ID], [RP番号], [薬品コード種別], [薬品コード], [レコード番号],[ヘッダー],[製品名],[製品名_16進文字列],[製造販売者],[製造販売者_16進文字列],[効能],[使用上の注意],[主成分_日本語],[主成分_英語],[剤型テキスト],[シート記載],[用法・用量],[生活上の注意],[副作用],[保管方法その他],[フッタ],[ログ更新情報]
                    ) OUTPUT INSERTED.[更新キー] VALUES(
                        @CreateInfo, @UpdateUser, @OkusuriShiori_id, @rpNo, @srcyacCdKbn, @yacCd,  @recNo, @header1, @yacName, @yacNameR, @maker, @makerR, @effect, @attention, @ingredientJ, @ingredientEngT, @dosageForm, @file1Name,  @dose, @everyDay,@sideEffect, @storage, @footer, @updateinfo
                    );"
                Dim updateSql = "
                    UPDATE [dbo].[{0}] SET
                       [画像] =  @Data
                    WHERE
                        [更新キー] = @UpdateKey;"

                While Await reader.ReadAsync()
                    ' Each parameter maps one source column to the same-named target column. 画像 is
                    ' left out here and set by the UPDATE below.
                    Using insertCommand = New SqlClient.SqlCommand(String.Format(insertSql, "T_EPARKお薬手帳連携_くすりのしおり情報_FS"), connection, transaction)
                        insertCommand.Parameters.AddWithValue("@CreateInfo", reader("レコード作成情報"))
                        insertCommand.Parameters.AddWithValue("@UpdateUser", reader("更新ユーザー情報"))
                        insertCommand.Parameters.AddWithValue("@OkusuriShiori_id", reader("お薬手帳ID"))
                        insertCommand.Parameters.AddWithValue("@rpNo", reader("RP番号"))
                        insertCommand.Parameters.AddWithValue("@srcyacCdKbn", reader("薬品コード種別"))
                        insertCommand.Parameters.AddWithValue("@yacCd", reader("薬品コード"))
                        insertCommand.Parameters.AddWithValue("@recNo", reader("レコード番号"))
                        insertCommand.Parameters.AddWithValue("@header1", reader("ヘッダー"))
                        insertCommand.Parameters.AddWithValue("@yacName", reader("製品名"))
                        insertCommand.Parameters.AddWithValue("@yacNameR", reader("製品名_16進文字列"))
                        insertCommand.Parameters.AddWithValue("@maker", reader("製造販売者"))
                        insertCommand.Parameters.AddWithValue("@makerR", reader("製造販売者_16進文字列"))
                        insertCommand.Parameters.AddWithValue("@effect", reader("効能"))
                        insertCommand.Parameters.AddWithValue("@attention", reader("使用上の注意"))
                        insertCommand.Parameters.AddWithValue("@ingredientJ", reader("主成分_日本語"))
                        insertCommand.Parameters.AddWithValue("@ingredientEngT", reader("主成分_英語"))
                        insertCommand.Parameters.AddWithValue("@dosageForm", reader("剤型テキスト"))
                        insertCommand.Parameters.AddWithValue("@file1Name", reader("シート記載"))
                        insertCommand.Parameters.AddWithValue("@dose", reader("用法・用量"))
                        insertCommand.Parameters.AddWithValue("@everyDay", reader("生活上の注意"))
                        insertCommand.Parameters.AddWithValue("@sideEffect", reader("副作用"))
                        insertCommand.Parameters.AddWithValue("@storage", reader("保管方法その他"))
                        insertCommand.Parameters.AddWithValue("@footer", reader("フッタ"))
                        insertCommand.Parameters.AddWithValue("@updateinfo", reader("ログ更新情報"))

                        Dim updatekey = CType(Await insertCommand.ExecuteScalarAsync(), Guid)

                        Using updateCommand = New SqlClient.SqlCommand(String.Format(updateSql, "T_EPARKお薬手帳連携_くすりのしおり情報_FS"), connection, transaction)
                            updateCommand.Parameters.Add(New SqlClient.SqlParameter("@UpdateKey", updatekey))
                            updateCommand.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.VarBinary, -1) With {.Value = reader("画像")})
                            updateCommand.ExecuteNonQuery()
                        End Using

                    End Using

                    rowsCopied += 1
                End While
            End Using
        End Using


        Return rowsCopied
    End Function


    ''' <summary>
    ''' K_アップロードをK_アップロード_FS K_アップロード_常駐ソフトをK_アップロード_常駐ソフト_FSにコピー
    ''' </summary>
    Public Overridable Async Function CopyKUploadRowsAsync(
        connection As SqlClient.SqlConnection,
        transaction As SqlClient.SqlTransaction,
        oldTableName As String
        ) As Task(Of Integer)

        ' ベースデータベース | 製品データベース | 過去全データベースからの移行時に、
        ' テーブル名が異なる場合がある
        Dim sql = "
                    SELECT
                        [更新キー],
                        [データ情報],
                        [更新ユーザー情報],
                        [レコード作成情報] COLLATE DATABASE_DEFAULT AS [レコード作成情報],
                        [レコード更新情報] COLLATE DATABASE_DEFAULT AS [レコード更新情報],
                        [レコード削除情報] COLLATE DATABASE_DEFAULT AS [レコード削除情報]
                    FROM
                        [<<oldTableName>>]
                    ORDER BY
                        [更新キー]
                  ".Replace("<<oldTableName>>", oldTableName)

        Dim rowsCopied = 0

        Using command = New SqlClient.SqlCommand(sql, connection, transaction)
            Using reader = Await command.ExecuteReaderAsync()
                ' This table is filled in one INSERT, data included, so no key is read back.
                Dim insertSql = "
                    INSERT INTO [dbo].[{0}] (
                        [レコード作成情報], [更新ユーザー情報],  [データ情報]
                    ) VALUES(
                        @CreateInfo, @UpdateUser, @Data
                    );"
                While Await reader.ReadAsync()
                    ' The target is the source name plus "_FS", for example K_アップロード becomes
                    ' K_アップロード_FS.
                    Using insertCommand = New SqlClient.SqlCommand(String.Format(insertSql, oldTableName & "_FS"), connection, transaction)
                        insertCommand.Parameters.AddWithValue("@CreateInfo", reader("レコード作成情報"))
                        insertCommand.Parameters.AddWithValue("@UpdateUser", reader("更新ユーザー情報"))
                        insertCommand.Parameters.Add(New SqlClient.SqlParameter("@Data", SqlDbType.VarBinary, -1) With {.Value = reader("データ情報")})

                        insertCommand.ExecuteNonQuery()
                    End Using

                    rowsCopied += 1
                End While
            End Using
        End Using
        Return rowsCopied
    End Function

    ''' <summary>
    ''' Filestreamテーブルへの挿入
    ''' </summary>
    ''' <param name="connection"></param>
    ''' <param name="transaction"></param>
    ''' <param name="insertSql"></param>
    ''' <param name="dataParamName"></param>
    ''' <param name="dataValue"></param>
    ''' <returns></returns>
    Public Overridable Async Function InsertFilestreamRowAsync(
        connection As SqlClient.SqlConnection,
        transaction As SqlClient.SqlTransaction,
        insertSql As String,
        dataParamName As String,
        dataValue As Byte()) As Task(Of Integer)

        ' A name without the prefix gets one, for example "Data" becomes "@Data".
        dataParamName = If(dataParamName.StartsWith("@"), dataParamName, "@" + dataParamName)
        Using command = New SqlClient.SqlCommand(insertSql, connection, transaction)
            ' The parameter type is inferred from the Byte() value. The result is the affected row
            ' count.
            command.Parameters.Add(New SqlClient.SqlParameter(dataParamName, dataValue))
            Return Await command.ExecuteNonQueryAsync()
        End Using
    End Function


    ''' <summary>
    ''' T_バイナリ is always truncated. The leaflet table is truncated only if it exists.
    ''' </summary>
    Public Overridable Sub TruncateOldBinaryTables(databaseName As String)
        Dim sql = New Text.StringBuilder()
        sql.AppendLine("TRUNCATE TABLE")
        sql.AppendLine("  [T_バイナリ]")
        sql.AppendLine(";")
        ' The existence check uses its own connection, which is closed before the batch runs
        ' through ExecuteNonQuery.
        Using connection = Me.ConnectionFactory.Create(databaseName)
            connection.Open()
            If TableExistsAsync(connection, Nothing, "T_EPARKお薬手帳連携_くすりのしおり情報").GetAwaiter().GetResult() Then
                sql.AppendLine("TRUNCATE TABLE")
                sql.AppendLine("  [T_EPARKお薬手帳連携_くすりのしおり情報]")
                sql.AppendLine(";")
            End If
        End Using

        ExecuteNonQuery(databaseName, sql.ToString())
    End Sub

    ''' <summary>
    ''' 全行取得SQLDataReader取得
    ''' </summary>
    ''' <returns>SQLDataReader</returns>
    Protected Async Function ExecuteAllRowsReaderAsync(connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction, tableName As String, sort As String) As Task(Of SqlClient.SqlDataReader)
        ' Both values are inserted as text. sort must be a whole clause such as "ORDER BY [更新キー]",
        ' or empty.
        Dim sql As String = "SELECT * FROM [<<TABLENAME>>] <<SORT>>".Replace("<<TABLENAME>>", tableName).Replace("<<SORT>>", sort)
        Return Await ExecuteReaderAsync(connection, transaction, sql)
    End Function

    ''' <summary>
    ''' Two hex digits make one byte, for example "0AFF" gives {&amp;H0A, &amp;HFF}. An empty string
    ''' gives an empty array. An odd length overruns the array on the last digit.
    ''' </summary>
    Private Shared Function FcStringToBytes(ByVal fcString As String) As Byte()

        'FCの常駐ソフトが16進文字列に変換して保存するデータを
        '元のバイナリデータに復元する

        Dim mData(2047) As Byte
        Dim insertIndex As Integer = -1

        ReDim mData(CInt(Fix(fcString.Length / 2)) - 1)
        For i As Integer = 0 To fcString.Length - 1 Step 2
            insertIndex += 1
            mData(insertIndex) = Convert.ToByte(Mid(fcString, i + 1, 2), 16)
        Next i

        Return mData
    End Function

End Class
