''' <summary>
''' One start-up maintenance batch (mMaintenance.DoMaintenance runs them in turn). A batch runs
''' once per database: its K_管理情報 field (管理情報_対象フィールド名) is stamped "済,&lt;date time&gt;"
''' after execute has finished, and a stamped batch is skipped. The batch locks the database
''' itself while it updates.
''' </summary>
Public MustInherit Class AbstractMentenanceBatch

    Protected MustOverride Sub execute(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)

    Protected MustOverride ReadOnly Property 管理情報_対象フィールド名 As String

    Public Sub doMentenance(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)
        If Is処理済() Then Exit Sub
        execute(lblMsg, pbar)
        Set処理済()
    End Sub

    Private Function Is処理済() As Boolean
        With fc.AdoObj_Seq
            .GetRs(String.Format("Select [{0}] From [{1}]", 管理情報_対象フィールド名, "K_管理情報"))
            Return Mid(.GetString(管理情報_対象フィールド名), 1, 1) = "済"
        End With
    End Function

    Private Sub Set処理済()
        Dim adoObj As cAdo = mLock.LockDB()
        Try
            adoObj.GetRs_Update("K_管理情報")
            If adoObj.EOF Then adoObj.Append()
            adoObj.SetString(管理情報_対象フィールド名, "済," & fc.d日付関係.西暦YMDHMS(adoObj.GetObjDate(True)))
            adoObj.Update()
            mLock.UnLockDB(adoObj)
        Catch
            mLock.CancelLockDB(adoObj)
            Throw
        End Try
    End Sub

End Class
