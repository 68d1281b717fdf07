Partial Public Class cSqlString

  ''' <summary>
  ''' Adds the value of column srcCol of every row of the recordset (from its current row to the end, one copy
  ''' of each) and returns Text(colName, isAnd): "[colName] In ('a','b')", or "" when no row was read.
  ''' </summary>
  Public Function AddText_Ado(ByVal adoObj As cAdo, ByVal srcCol As String, ByVal colName As String, ByVal isAnd As Boolean,
                              ByVal quote As String, ByVal separator As String) As String
    Do While Not adoObj.EOF
      Add(adoObj.GetString(srcCol), True, quote, separator, "")
      adoObj.MoveNext()
    Loop
    Return Text(colName, isAnd)
  End Function

  ''' <summary>True when the list holds a value other than value (an empty list holds none).</summary>
  Public Function IsFind_UnMatch(ByVal value As String) As Boolean
    Return Array.Exists(mValues, Function(v) v <> value)
  End Function

End Class
