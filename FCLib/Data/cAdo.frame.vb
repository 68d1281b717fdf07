Partial Public Class cAdo

  ''' <summary>
  ''' Runs isNeeded under the database lock and, when it returns True, proc under the same lock:
  ''' committed when both return True, rolled back otherwise (the screen locks unlock this way).
  ''' </summary>
  Public Function LockありのDB更新(ByVal isNeeded As updateProc, ByVal proc As updateProc) As Boolean
    Return LockありのDB更新(Function(adoObj As cAdo) isNeeded(adoObj) AndAlso proc(adoObj))
  End Function

End Class
