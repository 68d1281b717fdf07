' Rewrites the テーブル名 column of every M_文例設定 row, replacing the old name with the one found by a
' FcBackup.ConvertTableName created with 5.
Imports FCLib
Imports FcBackup.ConvertTableName

Public Class MentenanceBatch文例_V4以前のTBL名からV5移行のTBL名に変換
    Inherits AbstractMentenanceBatch

    Protected Overrides Sub execute(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)
        Dim adoObj As cAdo = mLock.LockDB()

        Dim convert As New FcBackup.ConvertTableName(5)
        For Each w As cAdo In New SelectUpdate("M_文例設定", "")
            Dim after = convert.f_Find_FromOld(w.GetString("テーブル名"))
            ' An empty or missing lookup result means there is no mapping, and that row is neither
            ' changed nor updated.
            If Not String.IsNullOrEmpty(after) Then
                adoObj.SetString("テーブル名", after)
                adoObj.Update()
            End If
        Next

        mLock.UnLockDB(adoObj)
    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_文例_V4以前のTBL名からV5移行のTBL名に変換_更新日"
        End Get
    End Property
End Class
