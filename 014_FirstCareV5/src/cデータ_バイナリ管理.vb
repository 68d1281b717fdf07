' Loads, saves and deletes byte arrays stored by key in a binary table. Getバイナリ管理TableName picks
' the table each time and reports whether the database is migrated to filestream. Filestream rows
' hold raw bytes. Otherwise the bytes are converted to a string and back through mAdo. After a
' save or delete, any held database lock is released.
Imports FCLib
Public Class cデータ_バイナリ管理
    Public Shared Function _SharedLoadバイナリ(ado As FCLib.cAdo, ByVal iKey As String, Optional ByRef fileName As String = Nothing) As Byte()
        If iKey = "" Then Return Nothing

        Dim isFilestream As Boolean
        Dim t As String = Getバイナリ管理TableName(isFilestream)
        ' Each single quote in the key is doubled so the key stays inside the quoted SQL literal.
        ado.GetRs_SelectAll(t, $"[キー] ='{iKey.Replace("'", "''")}'", "")
        ' An empty key or a missing row both give Nothing, so callers cannot tell them apart.
        If ado.EOF = True Then Return Nothing

        If isFilestream = True Then
            Try
                Return ado.GetBytes("データ")
            Catch ex As Exception
                PropLog.ExceptionLog(ex.ToString())
                MsgBox("バイナリデータの読み込み時にエラーが発生しました。")
                ' When the read fails with a SqlException, the row under this key is deleted.
                ' Other exceptions leave it in place.
                If TypeOf ex Is System.Data.SqlClient.SqlException Then
                    fc.AdoObj_Upd.ExeCmd_Delete(t, $"[キー] = '{iKey.Replace("'", "''")}'")
                End If
                Return Nothing
            End Try
        Else
            Return mAdo.ConvertStringToBytes(ado.GetString("データ"))
        End If
    End Function
    Public Shared Sub _SharedSaveバイナリ(ado As FCLib.cAdo, ByVal iKey As String, ByVal iValue As Byte(), Optional ByVal fileName As String = Nothing)
        Dim isFilestream As Boolean
        Dim t As String = Getバイナリ管理TableName(isFilestream)
        With ado
            If "" <> iKey Then
                ' Works as an upsert: if no row matches the key, Append adds one before the fields
                ' are set.
                .GetRs_Update(t, $"[キー] ='{iKey.Replace("'", "''")}'")
                If .EOF = True Then .Append()
                .SetString("キー", iKey)
                If isFilestream = True Then
                    .SetBytes("データ", iValue)
                Else
                    Dim s As String
                    s = mAdo.ConvertBytesToString(iValue)
                    .SetString("データ", s)
                End If
                .SetString("ファイル名", fileName)
                .Update()
            End If
        End With
        ' This runs even when the key is empty and nothing was written.
        If cAdo.Isロック中 Then mLock.UnLockDB(ado, "", Date.MinValue)
    End Sub

    Public Shared Sub _SharedDeleteバイナリ(ado As FCLib.cAdo, ByVal iKey As String, Optional ByVal isアンロックなし As Boolean = False)
        Dim isFilestream As Boolean
        Dim t As String = Getバイナリ管理TableName(isFilestream)
        With ado
            If "" <> iKey Then
                .GetRs_Update(t, "[キー] ='" & iKey.Replace("'", "''") & "'")
                If .EOF = False Then
                    .Delete()
                    .Update()
                End If
            End If
        End With
        ' Callers that pass isアンロックなし keep the lock, for example to do several deletes under one
        ' lock.
        If isアンロックなし = False Then
            If cAdo.Isロック中 Then mLock.UnLockDB(ado, "", Date.MinValue)
        End If
    End Sub

    ''' <summary>
    ''' The migration check runs on every call, so the table name and storage format always match
    ''' the current database.
    ''' </summary>
    Public Shared Function Getバイナリ管理TableName(ByRef isFilestream As Boolean) As String
        isFilestream = mAdo.DatabaseIsMigratedToFilestream()
        If isFilestream = True Then
            Return "T_バイナリ_FS"
        Else
            Return "T_バイナリ"
        End If
    End Function


End Class
