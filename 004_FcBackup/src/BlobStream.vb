' Writes one large column of a single table row in pieces, as bytes through the Stream Write
' override or as text through the String overload. The first piece replaces the column value with
' a plain UPDATE SET, and each later piece is appended with the .WRITE clause. The offset field
' records how much has been written and selects between the two commands. Both commands are built
' once in the constructor, share the caller's connection and transaction, and find the row by the
' same key value. Reading, seeking and length queries throw.
Imports System.Data.SqlClient

Public Class BlobStream
    Inherits System.IO.Stream

    ' チャンクの追加書込みコマンド
    Private cmdAppendChunk As SqlCommand

    ' 最初のチャンク書き込みコマンドであり、Blobフィールド書込みコマンド
    Private cmdFirstChunk As SqlCommand

    Private connection As SqlConnection
    Private transaction As SqlTransaction

    ' チャンクを書き込むParameter
    Private paramChunk As SqlParameter

    ' チャンクの長さを書き込むParameter
    Private paramLength As SqlParameter

    ' 書き込んだデータの長さ
    Private offset As Long = 0

    Public Sub New(connection As SqlConnection,
                   transaction As SqlTransaction,
                   schemaName As String,
                   tableName As String,
                   blobColumn As String,
                   keyColumn As String,
                   keyValue As Object,
                   keyType As SqlDbType)
        Me.transaction = transaction
        Me.connection = connection
        ' Plain assignment is used for the first piece because the .WRITE clause cannot update a
        ' column whose value is NULL.
        Me.cmdFirstChunk = New SqlCommand(String.Format("
UPDATE [{0}].[{1}]
    SET [{2}] = @firstChunk
    WHERE [{3}] = @key",
      schemaName, tableName, blobColumn, keyColumn), connection, transaction)
        Me.cmdFirstChunk.Parameters.AddWithValue("@key", keyValue)

        ' With a NULL offset, .WRITE appends @chunk to the end of the existing value, so pieces
        ' accumulate in call order.
        Me.cmdAppendChunk = New SqlCommand(String.Format("
UPDATE [{0}].[{1}]
    SET [{2}].WRITE(@chunk, NULL, @length)
    WHERE [{3}] = @key",
  schemaName, tableName, blobColumn, keyColumn), connection, transaction)
        Me.cmdAppendChunk.Parameters.AddWithValue("@key", keyValue)
        ' The keyType argument sets the type of the chunk parameter, not of the key; size -1 means
        ' MAX, and the key's type is inferred by AddWithValue.
        Me.paramChunk = New SqlParameter("@chunk", keyType, -1)
        Me.paramLength = New SqlParameter("@length", SqlDbType.BigInt)
        Me.cmdAppendChunk.Parameters.Add(paramChunk)
        Me.cmdAppendChunk.Parameters.Add(paramLength)
    End Sub

    ''' <summary>
    ''' ストリームの書き込み（バイナリ専用）
    ''' </summary>
    ''' <param name="buffer"></param>
    ''' <param name="index"></param>
    ''' <param name="count"></param>
    Public Overrides Sub Write(buffer() As Byte, index As Integer, count As Integer)
        ' インデックスが0の時にバッファを作り直すのは非効率なので、バイナリを書く場合、インデックスは常に0であること
        Dim writeBuffer = buffer
        ' Only a partial buffer is copied into a new array; index 2 and count 3 on a 10-byte
        ' buffer send just those 3 bytes.
        If index <> 0 OrElse count <> buffer.Length Then
            writeBuffer = New System.IO.MemoryStream(buffer, index, count).ToArray()
        End If

        ' If the first piece is empty, offset stays 0, so the next write again uses the replacing
        ' UPDATE.
        If Me.offset = 0 Then
            ' 最初のチャンクはUpdate
            If Me.cmdFirstChunk.Parameters.Contains("@firstChunk") Then Me.cmdFirstChunk.Parameters.RemoveAt("@firstChunk")
            ' @firstChunk is removed and re-added on each first write, so its inferred type and
            ' size come from the current buffer and only one such parameter exists.
            Me.cmdFirstChunk.Parameters.AddWithValue("@firstChunk", writeBuffer)
            Me.cmdFirstChunk.ExecuteNonQuery()
            Me.offset = count
        Else
            ' 追加のチャンクはAppend
            Me.paramChunk.Value = writeBuffer
            Me.paramLength.Value = count
            Me.cmdAppendChunk.ExecuteNonQuery()
            Me.offset += count
        End If
    End Sub

    ''' <summary>
    ''' ストリームの書き込み（テキスト専用）
    ''' </summary>
    ''' <param name="buffer"></param>
    Public Overloads Sub Write(buffer As String)
        If Me.offset = 0 Then
            ' 最初のチャンクはUpdate
            If Me.cmdFirstChunk.Parameters.Contains("@firstChunk") Then Me.cmdFirstChunk.Parameters.RemoveAt("@firstChunk")
            Me.cmdFirstChunk.Parameters.AddWithValue("@firstChunk", buffer)
            Me.cmdFirstChunk.ExecuteNonQuery()
            ' For text, offset counts characters, while the byte overload counts bytes.
            Me.offset = buffer.Length
        Else
            ' 追加のチャンクはAppend
            Me.paramChunk.Value = buffer
            Me.paramLength.Value = buffer.Length
            Me.cmdAppendChunk.ExecuteNonQuery()
            Me.offset += buffer.Length
        End If
    End Sub

    Public Overrides ReadOnly Property CanRead As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property CanSeek As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property CanWrite As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Sub Flush()
        Throw New NotImplementedException()
    End Sub

    Public Overrides ReadOnly Property Length As Long
        Get
            Throw New NotSupportedException("このストリーム長さを取得できません。")
        End Get
    End Property

    Public Overrides Property Position As Long
        Get
            Throw New NotSupportedException("このストリーム位置を取得できません。")
        End Get
        Set(value As Long)
            Throw New NotSupportedException("このストリーム位置を設定できません。")
        End Set
    End Property

    Public Overrides Function Read(buffer() As Byte, offset As Integer, count As Integer) As Integer
        Throw New NotSupportedException("このストリームは読み取りできません。")
    End Function

    Public Overrides Function Seek(offset As Long, origin As IO.SeekOrigin) As Long
        Throw New NotSupportedException("このストリームは Seek できません。")
    End Function

    Public Overrides Sub SetLength(value As Long)
        Throw New NotSupportedException("このストリームの長さを設定することはできません。")
    End Sub
End Class
