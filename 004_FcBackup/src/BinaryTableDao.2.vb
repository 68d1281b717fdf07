' Copies the contents of several tables into matching tables whose names end in _FS, all on one
' connection and one transaction opened by CopyAllRowsAsync. T_バイナリ and the くすりのしおり table are
' copied row by row, with each row's binary column decoded from text and bound as the @data
' parameter. Each K_アップロード table is instead collapsed into a single new row holding the
' concatenated bytes of all its rows. Every source table is read through
' ExecuteAllRowsReaderAsync, and every insert goes through InsertFilestreamRowAsync, which builds
' the binary parameter with MakeParam. Nothing is kept unless every copy finishes and Commit runs.
Imports System.Text

Partial Friend Class BinaryTableDao
    Inherits DaoBase

    ''' <summary>
    ''' Runs the four copies in a fixed order on one connection and discards the counts they return.
    ''' If any copy throws, Commit is skipped, and disposing the uncommitted SqlTransaction rolls
    ''' back every insert already made, including those for earlier tables.
    ''' </summary>
    Public Async Function CopyAllRowsAsync(databaseName As String) As Task
        Using conn1 = Me.ConnectionFactory.Create(databaseName)
            Await conn1.OpenAsync().ConfigureAwait(False)
            Using tx As SqlClient.SqlTransaction = conn1.BeginTransaction()
                Await CopyTBinaryRowsAsync(conn1, tx).ConfigureAwait(False)
                Await CopyTOkusuriShioriRowsAsync(conn1, tx).ConfigureAwait(False)
                Await CopyKUploadRowsAsync(conn1, tx, "K_アップロード").ConfigureAwait(False)
                Await CopyKUploadRowsAsync(conn1, tx, "K_アップロード_常駐ソフト").ConfigureAwait(False)
                tx.Commit()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Copies every T_バイナリ row into T_バイナリ_FS and returns how many rows were inserted. Unlike the
    ''' くすりのしおり copy, it does not first check that the source table exists, so a missing table
    ''' throws and fails the whole transaction.
    ''' </summary>
    Private Async Function CopyTBinaryRowsAsync(conn1 As SqlClient.SqlConnection, tx As SqlClient.SqlTransaction) As Task(Of Integer)
        Dim cnt As Integer = 0

        ' Inserts run on this same connection while the reader is still open, which SqlClient only
        ' permits when the connection has multiple active result sets enabled.
        Using reader = Await Me.ExecuteAllRowsReaderAsync(conn1, tx, "T_バイナリ").ConfigureAwait(False)
            ' Ordinals are resolved once before the loop, so each row is read by index rather than
            ' by name.
            Dim idxレコード作成情報 = reader.GetOrdinal("レコード作成情報")
            Dim idxレコード更新情報 = reader.GetOrdinal("レコード更新情報")
            Dim idxレコード削除情報 = reader.GetOrdinal("レコード削除情報")
            Dim idx更新ユーザー情報 = reader.GetOrdinal("更新ユーザー情報")
            Dim idx更新キー = reader.GetOrdinal("更新キー")
            Dim idxファイル名 = reader.GetOrdinal("ファイル名")
            Dim idxキー = reader.GetOrdinal("キー")
            Dim idxデータ = reader.GetOrdinal("データ")

            While reader.Read
                Dim sql As New StringBuilder

                sql.AppendLine("INSERT INTO")
                sql.AppendLine("  [T_バイナリ_FS]")
                sql.AppendLine("(")
                sql.AppendLine("  [レコード作成情報],")
                sql.AppendLine("  [レコード更新情報],")
                sql.AppendLine("  [レコード削除情報],")
                sql.AppendLine("  [更新ユーザー情報],")
                sql.AppendLine("  [更新キー],")
                sql.AppendLine("  [ファイル名],")
                sql.AppendLine("  [キー],")
                sql.AppendLine("  [データ]")
                sql.AppendLine(")")

                sql.AppendLine("VALUES")
                sql.AppendLine("(")
                ' Each value is written as literal SQL text in the same order as the column list
                ' above, so the two lists must stay aligned whenever a column is added or removed.
                sql.AppendFormat("  {0},", SqlString(reader, idxレコード作成情報)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idxレコード更新情報)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idxレコード削除情報)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx更新ユーザー情報)).AppendLine()
                ' 更新キー is read as a Guid and wrapped in quotes, so a NULL in this column makes
                ' GetGuid throw rather than insert NULL.
                sql.AppendFormat("  '{0}',", reader.GetGuid(idx更新キー)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idxファイル名)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idxキー)).AppendLine()
                ' データ is not written as text; it is bound as the @data parameter so the bytes
                ' travel as binary.
                sql.AppendFormat("  {0}", "@data").AppendLine()
                sql.AppendLine(")")

                ' A NULL データ leaves dataBin as Nothing, which MakeParam turns into DBNull so the
                ' target column receives NULL.
                Dim dataBin As Byte() = Nothing
                If Not reader.IsDBNull(idxデータ) Then
                    ' T_BinaryテーブルのデータはBase64で格納されている
                    dataBin = FcStringToBytes(reader.GetString(idxデータ))
                End If

                Await Me.InsertFilestreamRowAsync(conn1, tx, sql.ToString, "@data", dataBin).ConfigureAwait(False)
                cnt += 1
            End While
        End Using

        Return cnt
    End Function

    ''' <summary>
    ''' Performs the same row-by-row copy as CopyTBinaryRowsAsync, but for the くすりのしおり table. When
    ''' the source table does not exist, it returns -1 without reading anything, so databases
    ''' lacking the table still reach Commit.
    ''' </summary>
    Private Async Function CopyTOkusuriShioriRowsAsync(conn1 As SqlClient.SqlConnection, tx As SqlClient.SqlTransaction) As Task(Of Integer)
        If Not Await Me.TableExistsAsync(conn1, tx, "T_EPARKお薬手帳連携_くすりのしおり情報").ConfigureAwait(False) Then
            Return -1
        End If

        Dim cnt As Integer = 0

        Using reader = Await Me.ExecuteAllRowsReaderAsync(conn1, tx, "T_EPARKお薬手帳連携_くすりのしおり情報").ConfigureAwait(False)
            Dim idxレコード作成情報 = reader.GetOrdinal("レコード作成情報")
            Dim idxレコード更新情報 = reader.GetOrdinal("レコード更新情報")
            Dim idxレコード削除情報 = reader.GetOrdinal("レコード削除情報")
            Dim idx更新ユーザー情報 = reader.GetOrdinal("更新ユーザー情報")
            Dim idx更新キー = reader.GetOrdinal("更新キー")
            Dim idxログ更新情報 = reader.GetOrdinal("ログ更新情報")
            Dim idxお薬手帳ID = reader.GetOrdinal("お薬手帳ID")
            Dim idxRP番号 = reader.GetOrdinal("RP番号")
            Dim idx薬品コード種別 = reader.GetOrdinal("薬品コード種別")
            Dim idx薬品コード = reader.GetOrdinal("薬品コード")
            Dim idxレコード番号 = reader.GetOrdinal("レコード番号")
            Dim idxヘッダー = reader.GetOrdinal("ヘッダー")
            Dim idx製品名 = reader.GetOrdinal("製品名")
            Dim idx製品名_16進文字列 = reader.GetOrdinal("製品名_16進文字列")
            Dim idx製造販売者 = reader.GetOrdinal("製造販売者")
            Dim idx製造販売者_16進文字列 = reader.GetOrdinal("製造販売者_16進文字列")
            Dim idx画像 = reader.GetOrdinal("画像")
            Dim idx効能 = reader.GetOrdinal("効能")
            Dim idx使用上の注意 = reader.GetOrdinal("使用上の注意")
            Dim idx主成分_日本語 = reader.GetOrdinal("主成分_日本語")
            Dim idx主成分_英語 = reader.GetOrdinal("主成分_英語")
            Dim idx剤型テキスト = reader.GetOrdinal("剤型テキスト")
            Dim idxシート記載 = reader.GetOrdinal("シート記載")
            Dim idx用法_用量 = reader.GetOrdinal("用法・用量")
            Dim idx生活上の注意 = reader.GetOrdinal("生活上の注意")
            Dim idx副作用 = reader.GetOrdinal("副作用")
            Dim idx保管方法その他 = reader.GetOrdinal("保管方法その他")
            Dim idxフッタ = reader.GetOrdinal("フッタ")

            While reader.Read
                Dim sql As New StringBuilder

                sql.AppendLine("INSERT INTO")
                sql.AppendLine("  [T_EPARKお薬手帳連携_くすりのしおり情報_FS]")
                sql.AppendLine("(")
                sql.AppendLine("  [レコード作成情報],")
                sql.AppendLine("  [レコード更新情報],")
                sql.AppendLine("  [レコード削除情報],")
                sql.AppendLine("  [更新ユーザー情報],")
                sql.AppendLine("  [更新キー],")
                sql.AppendLine("  [ログ更新情報],")
                sql.AppendLine("  [お薬手帳ID],")
                sql.AppendLine("  [RP番号],")
                sql.AppendLine("  [薬品コード種別],")
                sql.AppendLine("  [薬品コード],")
                sql.AppendLine("  [レコード番号],")
                sql.AppendLine("  [ヘッダー],")
                sql.AppendLine("  [製品名],")
                sql.AppendLine("  [製品名_16進文字列],")
                sql.AppendLine("  [製造販売者],")
                sql.AppendLine("  [製造販売者_16進文字列],")
                sql.AppendLine("  [画像],")
                sql.AppendLine("  [効能],")
                sql.AppendLine("  [使用上の注意],")
                sql.AppendLine("  [主成分_日本語],")
                sql.AppendLine("  [主成分_英語],")
                sql.AppendLine("  [剤型テキスト],")
                sql.AppendLine("  [シート記載],")
                sql.AppendLine("  [用法・用量],")
                sql.AppendLine("  [生活上の注意],")
                sql.AppendLine("  [副作用],")
                sql.AppendLine("  [保管方法その他],")
                sql.AppendLine("  [フッタ]")
                sql.AppendLine(")")

                sql.AppendLine("VALUES")
                sql.AppendLine("(")
                sql.AppendFormat("  {0},", SqlString(reader, idxレコード作成情報)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idxレコード更新情報)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idxレコード削除情報)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx更新ユーザー情報)).AppendLine()
                sql.AppendFormat("  '{0}',", reader.GetGuid(idx更新キー)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idxログ更新情報)).AppendLine()
                ' Integer-typed columns are formatted with SqlInt and the rest with SqlString.
                sql.AppendFormat("  {0},", SqlInt(reader, idxお薬手帳ID)).AppendLine()
                sql.AppendFormat("  {0},", SqlInt(reader, idxRP番号)).AppendLine()
                sql.AppendFormat("  {0},", SqlInt(reader, idx薬品コード種別)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx薬品コード)).AppendLine()
                sql.AppendFormat("  {0},", SqlInt(reader, idxレコード番号)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idxヘッダー)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx製品名)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx製品名_16進文字列)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx製造販売者)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx製造販売者_16進文字列)).AppendLine()
                ' @data sits in the 17th value slot to match [画像], the 17th column listed. Moving
                ' either list without the other would store the image bytes in the wrong column.
                sql.AppendFormat("  {0},", "@data").AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx効能)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx使用上の注意)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx主成分_日本語)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx主成分_英語)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx剤型テキスト)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idxシート記載)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx用法_用量)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx生活上の注意)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx副作用)).AppendLine()
                sql.AppendFormat("  {0},", SqlString(reader, idx保管方法その他)).AppendLine()
                sql.AppendFormat("  {0}", SqlString(reader, idxフッタ)).AppendLine()
                sql.AppendLine(")")

                Dim dataBin As Byte() = Nothing
                ' Convert.FromBase64String throws FormatException on malformed text, which aborts
                ' the whole transaction.
                If Not reader.IsDBNull(idx画像) Then
                    ' T_EPARKお薬手帳連携_くすりのしおり情報テーブルのデータはBase64で格納されている
                    dataBin = Convert.FromBase64String(reader.GetString(idx画像))
                End If

                Await Me.InsertFilestreamRowAsync(conn1, tx, sql.ToString, "@data", dataBin).ConfigureAwait(False)
                cnt += 1
            End While
        End Using

        Return cnt
    End Function

    ''' <summary>
    ''' V2.0.0 (2016/03/28) データ保存方法違い対応
    ''' </summary>
    ''' <param name="conn1"></param>
    ''' <param name="tx"></param>
    ''' <param name="tableName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Async Function CopyKUploadRowsAsync(conn1 As SqlClient.SqlConnection, tx As SqlClient.SqlTransaction, tableName As String) As Task(Of Integer)
        ' Rows are read in [seq番号] order because their byte chunks are appended one after another,
        ' and a different order would yield a different combined value.
        Using reader = Await Me.ExecuteAllRowsReaderAsync(conn1, tx, tableName, "[seq番号]").ConfigureAwait(False)
            Dim idxデータ情報 = reader.GetOrdinal("データ情報")
            Dim data As Byte() = Nothing

            Using stream As New IO.MemoryStream()
                ' BinaryWriter.Write(Byte()) writes the raw bytes with no length prefix, and the
                ' ASCII encoding only affects character writes, which are not used here. For
                ' example, rows giving 3 and 5 bytes produce one 8-byte buffer. GetString is
                ' called without a null check, so every データ情報 must be non-NULL.
                Using writer As New IO.BinaryWriter(stream, System.Text.Encoding.ASCII)
                    While (reader.Read)
                        writer.Write(FcStringToBytes(reader.GetString(idxデータ情報)))
                    End While
                End Using

                ' Disposing the writer closes the stream, but MemoryStream.ToArray still returns
                ' the contents of a closed stream, so reading it after the inner Using is valid.
                data = stream.ToArray()
            End Using

            ' An empty table, or rows whose chunks are all empty, gives a zero-length array, and
            ' the method returns 0 without inserting anything into the _FS table.
            If data Is Nothing OrElse Not data.Any Then
                Return 0
            End If

            ' All source rows become one target row. It is stamped with the current local time in
            ' both the creation and update columns, a NULL deletion column and a fresh Guid as
            ' 更新キー.
            Dim RecordDate As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
            ' Uppercased machine name plus a fixed suffix; for example, a machine named pc01 gives
            ' PC01\Public User.
            Dim UpdateUser As String = String.Format("{0}\Public User", My.Computer.Name.ToUpper())

            Dim sql As New StringBuilder

            sql.AppendLine("INSERT INTO")
            ' The target table is the source name with _FS appended, so K_アップロード becomes
            ' [K_アップロード_FS].
            sql.AppendFormat("  [{0}_FS]", tableName).AppendLine()
            sql.AppendLine("(")
            sql.AppendLine("  [レコード作成情報],")
            sql.AppendLine("  [レコード更新情報],")
            sql.AppendLine("  [レコード削除情報],")
            sql.AppendLine("  [更新ユーザー情報],")
            sql.AppendLine("  [更新キー],")
            sql.AppendLine("  [データ情報]")
            sql.AppendLine(")")
            sql.AppendLine("VALUES")
            sql.AppendLine("(")
            sql.AppendFormat("  {0},", SqlString(RecordDate)).AppendLine()
            sql.AppendFormat("  {0},", SqlString(RecordDate)).AppendLine()
            sql.AppendLine("  NULL,")
            sql.AppendFormat("  {0},", SqlString(UpdateUser)).AppendLine()
            sql.AppendFormat("  {0},", SqlString(Guid.NewGuid.ToString)).AppendLine()
            sql.AppendFormat("  {0}", "@data").AppendLine()
            sql.AppendLine(")")

            ' Returns the affected-row count reported by the single insert, not the number of
            ' source rows that were combined.
            Return Await Me.InsertFilestreamRowAsync(conn1, tx, sql.ToString, "@data", data).ConfigureAwait(False)

        End Using
    End Function

    ''' <summary>
    ''' SqlClient.SqlParameterを返す
    ''' </summary>
    ''' <param name="prmName"></param>
    ''' <param name="data"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MakeParam(prmName As String, data As Byte()) As SqlClient.SqlParameter
        Dim prm As SqlClient.SqlParameter

        ' With no data, the parameter is typed Binary and set to DBNull. Otherwise its Size is the
        ' array length, so 1,024 bytes gives Size 1024 and the whole array is sent.
        If data Is Nothing Then
            prm = New SqlClient.SqlParameter(prmName, SqlDbType.Binary)
            prm.Value = DBNull.Value
        Else
            prm = New SqlClient.SqlParameter(prmName, SqlDbType.Binary, data.Length)
            prm.Value = data
        End If

        Return prm
    End Function

    ''' <summary>
    ''' 1件のデータを挿入する
    ''' </summary>
    ''' <param name="conn1"></param>
    ''' <param name="tx"></param>
    ''' <param name="sql"></param>
    ''' <param name="paramName"></param>
    ''' <param name="data"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Async Function InsertFilestreamRowAsync(conn1 As SqlClient.SqlConnection, tx As SqlClient.SqlTransaction, sql As String, paramName As String, data As Byte()) As Task(Of Integer)
        ' Executes the prebuilt INSERT with one binary parameter bound under paramName, which must
        ' match the placeholder written into sql. The result is the affected-row count from
        ' ExecuteNonQueryAsync.
        Dim prm As SqlClient.SqlParameter = MakeParam(paramName, data)

        Using cmd As New SqlClient.SqlCommand(sql, conn1, tx)
            ' A CommandTimeout of 0 makes the command wait without limit.
            cmd.CommandTimeout = 0      ' V2.1.5 (2016/12/27) FileStreamの移行に時間がかかるため
            cmd.Parameters.Add(prm)

            Return Await cmd.ExecuteNonQueryAsync().ConfigureAwait(False)
        End Using
    End Function

    ''' <summary>
    ''' Returns an open reader over every column and row of tableName, and callers own it and
    ''' dispose it with Using. orderExpr is appended verbatim after ORDER BY, so callers pass an
    ''' already bracketed column such as [seq番号].
    ''' </summary>
    Private Async Function ExecuteAllRowsReaderAsync(conn As SqlClient.SqlConnection, tx As SqlClient.SqlTransaction, tableName As String, Optional orderExpr As String = Nothing) As Task(Of SqlClient.SqlDataReader)
        Dim sql As New StringBuilder

        sql.AppendLine("SELECT")
        sql.AppendLine("  *")
        sql.AppendLine("FROM")
        sql.AppendFormat("  [{0}]", tableName).AppendLine()

        If Not String.IsNullOrEmpty(orderExpr) Then
            sql.AppendLine("ORDER BY")
            sql.AppendFormat("  {0}", orderExpr).AppendLine()
        End If

        Dim cmd = conn.CreateCommand()
        cmd.CommandTimeout = 0      ' V2.1.5 (2016/12/27) FileStreamの移行に時間がかかるため
        ' SqlClient rejects commands on a connection with a pending local transaction unless
        ' Transaction is set, so this assignment is required for the reads to run inside tx.
        cmd.Transaction = tx
        cmd.CommandText = sql.ToString

        Return Await cmd.ExecuteReaderAsync().ConfigureAwait(False)
    End Function

End Class
