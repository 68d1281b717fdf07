''' <summary>
''' Imports a simple CSV into a SQL Server table, one row per call, where one column holds a long
''' text value that is streamed in pieces. Each ImportRow first inserts a row of NULLs and reads
''' back its generated 更新キー. It then scans the line character by character, sending the designated
''' column's characters through a BlobStream in chunks while buffering the other fields, and finally
''' updates those fields on the same row by that key. All statements run on the constructor's
''' connection and transaction and read from the shared StreamReader, so calls continue in order
''' until ImportRow returns False.
''' </summary>
Public Class BinaryCsvImporter

    Private ReadOnly connection_ As SqlClient.SqlConnection
    Private ReadOnly transaction_ As SqlClient.SqlTransaction
    Private ReadOnly tableName_ As String
    Private ReadOnly columnNames_ As String()
    Private ReadOnly reader_ As IO.StreamReader
    Private ReadOnly binaryOrdinal_ As Integer
    Private ReadOnly insertSql_ As String

    Public Sub New(connection As SqlClient.SqlConnection,
                   transaction As SqlClient.SqlTransaction,
                   tableName As String,
                   columnNames As String(),
                   reader As IO.StreamReader,
                   binaryColumnName As String)
        Me.connection_ = connection
        Me.transaction_ = transaction
        Me.tableName_ = tableName
        Me.columnNames_ = columnNames
        Me.reader_ = reader
        ' Array.IndexOf returns -1 if the name is not listed; the ordinal both selects which CSV
        ' field goes to the BlobStream and is skipped in the later UPDATE.
        Me.binaryOrdinal_ = Array.IndexOf(columnNames, binaryColumnName)

        ' 挿入SQL生成
        Dim insertColumnNames = New List(Of String)(columnNames)
        ' The streamed column is left out of the INSERT, so it starts with its column default or
        ' NULL until BlobStream's first write sets it.
        insertColumnNames.Remove(binaryColumnName)
        For i As Integer = 0 To insertColumnNames.Count - 1
            insertColumnNames(i) = String.Format("[{0}]", insertColumnNames(i))
        Next
        Dim insertSql = New Text.StringBuilder()
        insertSql.AppendLine("INSERT INTO")
        insertSql.AppendFormat("[{0}]", tableName).AppendLine()
        insertSql.AppendFormat("({0})", String.Join(",", insertColumnNames.ToArray())).AppendLine()
        ' The OUTPUT clause returns the new row's 更新キー as a single value, which ImportRow reads
        ' with ExecuteScalar and casts to Guid.
        insertSql.Append("OUTPUT INSERTED.更新キー").AppendLine()
        insertSql.Append("VALUES (").AppendLine()
        ' For columns A, B, BIN, C with BIN streamed, the statement lists ([A],[B],[C]) and VALUES
        ' (NULL, NULL, NULL), one NULL per listed column.
        For i As Integer = 0 To insertColumnNames.Count - 1
            If i > 0 Then
                insertSql.AppendLine(",")
            End If
            insertSql.Append("NULL")
        Next
        insertSql.AppendLine(")")
        Me.insertSql_ = insertSql.ToString()
    End Sub

    ''' <summary>
    ''' 行単位でCSV読込、行単位でインポート
    ''' </summary>
    ''' <returns>次の行が存在する場合にTrue</returns>
    Public Function ImportRow() As Boolean
        ' At end of stream nothing is inserted and False is returned, so no empty placeholder row
        ' is added.
        If Me.reader_.EndOfStream Then
            Return False
        End If

        ' 行単位で挿入
        Dim updateKey As Guid
        ' The placeholder row must exist before BlobStream runs, because both of its chunk
        ' commands locate the row by the key returned here.
        Using command = New SqlClient.SqlCommand(Me.insertSql_, Me.connection_, Me.transaction_)
            updateKey = CType(command.ExecuteScalar(), Guid)
        End Using

        ' The streamed field is written as text through BlobStream.Write(String), so VarChar is
        ' given as the chunk parameter type.
        Dim blobStream = New BlobStream(Me.connection_,
                                        Me.transaction_,
                                        "dbo",
                                        Me.tableName_,
                                        Me.columnNames_(Me.binaryOrdinal_),
                                        "更新キー",
                                        updateKey,
                                        SqlDbType.VarChar)

        Dim binaryChars = New List(Of Char)()
        ' This Double is compared with the integer Count, so a flush happens each time 4030
        ' characters collect; a 10,000-character field flushes at 4,030 and 8,060, and the
        ' remaining 1,940 are written by the Finally block.
        Dim flushSize As Double = 4030
        ' One builder per CSV field, created lazily; a field with no characters stays Nothing. A
        ' line with more commas than columns indexes past this array and throws
        ' IndexOutOfRangeException.
        Dim otherValues(Me.columnNames_.Length - 1) As Text.StringBuilder
        Dim columnOrdinal As Integer = 0

        ' The Finally block writes any remaining characters even when reading throws, so a
        ' partially read field is still sent before the exception propagates.
        Try
            While True
                Dim iread = Me.reader_.Read()
                If iread = -1 Then
                    Exit While
                End If

                Dim c = ChrW(iread)
                ' CR is dropped and LF ends the row, so CRLF and LF lines read the same, and a
                ' lone CR inside a field is discarded.
                If c.ToString() = vbCr Then
                    ' LFを読み込むまで読み飛ばす
                    ' ここではほかの改行に対応せず、単純にCR, LF改行の場合のみ想定
                ElseIf c.ToString() = vbLf Then
                    Exit While
                ElseIf c = """"c Then
                    ' ダブルクォーテーション始まりのCSVはサポートしない
                    ' 逆にダブルクォーテーションで始まらないことが望ましい
                ElseIf c = "," Then
                    ' Because double quotes are dropped wherever they appear, a comma inside
                    ' quotes still starts a new field.
                    columnOrdinal += 1
                Else
                    If columnOrdinal = Me.binaryOrdinal_ Then
                        binaryChars.Add(c)
                        If binaryChars.Count = flushSize Then
                            Me.FlushChars(blobStream, binaryChars, updateKey)
                        End If
                    Else
                        If otherValues(columnOrdinal) Is Nothing Then
                            otherValues(columnOrdinal) = New Text.StringBuilder()
                        End If
                        otherValues(columnOrdinal).Append(c)
                    End If
                End If
            End While
        Finally
            ' 念のためフラッシュ
            Me.FlushChars(blobStream, binaryChars, updateKey)
        End Try

        ' 他の列はUpdate文
        Dim sqlValues = New List(Of String)()
        Dim sqlParameters = New List(Of SqlClient.SqlParameter)()
        For i As Integer = 0 To Me.columnNames_.Length - 1
            If i = Me.binaryOrdinal_ Then
                Continue For
            End If

            Dim sqlValue As String = Nothing
            ' Both absent and empty fields become SQL NULL, so an empty string is never stored in
            ' these columns.
            If otherValues(i) Is Nothing OrElse otherValues(i).Length = 0 Then
                sqlValue = "NULL"
            Else
                sqlValue = String.Format("@value{0}", i)
                ' Values go in as VARCHAR(MAX) parameters named by column ordinal, such as
                ' @value3, and only non-empty fields get a parameter.
                sqlParameters.Add(New SqlClient.SqlParameter(sqlValue, SqlDbType.VarChar, -1) With {.Value = otherValues(i).ToString()})
            End If
            sqlValues.Add(String.Format("[{0}] = {1}", Me.columnNames_(i), sqlValue))
        Next

        Dim updateSql = New Text.StringBuilder()
        updateSql.AppendLine("UPDATE")
        updateSql.AppendFormat("[{0}]", Me.tableName_).AppendLine()
        updateSql.Append(" SET ").AppendLine()
        updateSql.AppendLine(String.Join(",", sqlValues.ToArray()))
        updateSql.AppendLine()
        updateSql.AppendLine("WHERE")
        updateSql.AppendFormat("更新キー = '{0}'", updateKey).AppendLine()
        Using command = New SqlClient.SqlCommand(updateSql.ToString(), Me.connection_, Me.transaction_)
            command.Parameters.AddRange(sqlParameters.ToArray())
            command.ExecuteNonQuery()
        End Using

        ' True only if characters follow the LF just consumed; a last line without a trailing
        ' newline is imported and then returns False.
        Return Not Me.reader_.EndOfStream
    End Function

    ''' <summary>
    ''' チャンクのフラッシュ
    ''' </summary>
    ''' <param name="blobStream"></param>
    ''' <param name="binaryChars"></param>
    ''' <param name="updateKey"></param>
    Private Sub FlushChars(blobStream As BlobStream,
                           binaryChars As List(Of Char),
                           updateKey As Guid)

        ' An empty streamed field writes nothing, so BlobStream never runs and that column keeps
        ' the value it got at insert.
        If binaryChars.Count = 0 Then
            Return
        End If

        blobStream.Write(New String(binaryChars.ToArray()))
        binaryChars.Clear()
    End Sub
End Class
