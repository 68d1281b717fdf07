''' <summary>
''' The database lock: LockDB opens a transaction on the update object (nested locks count), UnLockDB commits it
''' and may stamp a K_管理情報 column with a time (so that other computers know to reload their caches),
''' CancelLockDB rolls it back.
''' </summary>
Public Module mLock

  ''' <summary>The object of the last LockDB.</summary>
  Public mDBObj As cAdo

  Public Function LockDB() As cAdo
    Return LockDB(CType(Nothing, cAdo))
  End Function

  ''' <summary>lockType (en.LOCK_TYPE) names the kind of update; every kind takes the same lock.</summary>
  Public Function LockDB(ByVal lockType As [Enum]) As cAdo
    Return LockDB(CType(Nothing, cAdo))
  End Function

  Public Function LockDB(ByVal adoObj As cAdo, Optional ByVal 管理情報項目 As String = "", Optional ByVal 更新日時 As Date = Nothing) As cAdo
    If adoObj Is Nothing Then adoObj = fc.AdoObj_Upd
    adoObj.BeginTransaction()
    If "" <> 管理情報項目 Then
      adoObj.mLock管理情報項目 = 管理情報項目
      adoObj.mLock管理情報日時 = 更新日時
    End If
    cAdo.Isロック中 = True
    mDBObj = adoObj
    Return adoObj
  End Function

  Public Sub UnLockDB(ByVal adoObj As cAdo, Optional ByVal 管理情報項目 As String = "", Optional ByVal 更新日時 As Date = Nothing)
    If adoObj Is Nothing Then adoObj = mDBObj
    If "" = 管理情報項目 AndAlso 1 = adoObj.mLockDepth Then
      管理情報項目 = adoObj.mLock管理情報項目
      更新日時 = adoObj.mLock管理情報日時
    End If
    If "" <> 管理情報項目 Then
      If mAdo.isNullDate(更新日時) Then 更新日時 = adoObj.GetObjDate(False)
      adoObj.GetRs_Update("K_管理情報", "")
      If adoObj.EOF Then adoObj.Append()
      adoObj.SetDate(管理情報項目, 更新日時)
      adoObj.Update()
    End If
    adoObj.CommitTransaction()
    If 0 = adoObj.mLockDepth Then
      adoObj.mLock管理情報項目 = ""
      cAdo.Isロック中 = False
    End If
  End Sub

  Public Sub CancelLockDB(ByVal adoObj As cAdo)
    If adoObj Is Nothing Then adoObj = mDBObj
    adoObj.RollbackTransaction()
    adoObj.mLock管理情報項目 = ""
    cAdo.Isロック中 = False
  End Sub

End Module
