''' <summary>
''' For Each over the rows of a select: each pass gets the cAdo on the next row. With no cAdo given, a read-only
''' one of its own is used. With no table name, where is the whole SQL text.
''' </summary>
Public Class SelectAll
  Implements IEnumerable(Of cAdo)

  Protected ReadOnly mRs As cAdo

  Public Sub New(ByVal tableName As String, Optional ByVal where As String = "", Optional ByVal order As String = "", Optional ByVal adoObj As cAdo = Nothing)
    mRs = If(adoObj, New cAdo(True))
    If tableName Is Nothing Then mRs.GetRs(where) Else mRs.GetRs_SelectAll(tableName, where, order)
  End Sub

  Protected Sub New(ByVal adoObj As cAdo)
    mRs = adoObj
  End Sub

  Public Overridable Iterator Function GetEnumerator() As IEnumerator(Of cAdo) Implements IEnumerable(Of cAdo).GetEnumerator
    While Not mRs.EOF
      Yield mRs
      mRs.MoveNext()
    End While
  End Function

  Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
    Return GetEnumerator()
  End Function
End Class

''' <summary>For Each over the rows to update: after each pass the row's changes are written (Update).</summary>
Public Class SelectUpdate
  Inherits SelectAll

  Public Sub New(ByVal tableName As String, Optional ByVal where As String = "", Optional ByVal adoObj As cAdo = Nothing)
    MyBase.New(If(adoObj, fc.AdoObj_Upd))
    mRs.GetRs_Update(tableName, where)
  End Sub

  Public Overrides Iterator Function GetEnumerator() As IEnumerator(Of cAdo)
    While Not mRs.EOF
      Yield mRs
      mRs.Update()
      mRs.MoveNext()
    End While
  End Function
End Class

''' <summary>One pass to add a row: the body calls Append and sets the columns; the row is then inserted.</summary>
Public Class SelectAppend
  Inherits SelectAll

  Public Sub New(ByVal tableName As String, ByVal adoObj As cAdo)
    MyBase.New(If(adoObj, fc.AdoObj_Upd))
    mRs.GetRs_Update(tableName, "[更新キー] Is Null")
  End Sub

  Public Overrides Iterator Function GetEnumerator() As IEnumerator(Of cAdo)
    Yield mRs
    mRs.Update()
  End Function
End Class

''' <summary>For Each over the rows of an SQL text, or of "Select fields From table (not deleted) where order".</summary>
Public Class SelectSQL
  Inherits SelectAll

  Public Sub New(ByVal sql As String, ByVal adoObj As cAdo)
    MyBase.New(If(adoObj, New cAdo(True)))
    mRs.GetRs(sql)
  End Sub

  Public Sub New(ByVal tableName As String, ByVal fields As String, ByVal where As String, ByVal order As String, ByVal adoObj As cAdo)
    MyBase.New(If(adoObj, New cAdo(True)))
    Dim sql As String = "Select " & fields
    If "" <> tableName Then
      sql &= String.Format(" From [{0}]", tableName)
      If "" = Trim(where) Then
        sql &= mAdo.AdoMakeSqlWhere("", True)
      Else
        sql &= mAdo.AdoMakeSqlWhere("", False) & where
      End If
    ElseIf "" <> Trim(where) Then
      sql &= " Where " & where
    End If
    If "" <> Trim(order) Then sql &= If(InStr(LCase(order), "order by") = 0, " Order By ", " ") & order
    mRs.GetRs(sql)
  End Sub
End Class
