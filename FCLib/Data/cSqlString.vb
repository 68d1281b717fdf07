''' <summary>
''' A list of values that makes an SQL "In" list or a separated line: Add(value, quote, separator, extra) keeps the
''' value quoted (quotes inside doubled) and an extra value beside it; Text gives "[col] In (...)".
''' </summary>
Partial Public Class cSqlString

  Private ReadOnly mItems As New List(Of String)
  Private ReadOnly mSeparators As New List(Of String)
  ' The values' own array, handed out by List itself: a caller that sorts List in place reorders the values.
  Private mValues As String() = {}
  Private ReadOnly mExtras As New List(Of String)

  Public Sub New()
  End Sub

  Public Function Add(ByVal value As String, Optional ByVal quote As String = "'", Optional ByVal separator As String = ",", Optional ByVal extra As String = "") As Boolean
    Return Add(value, False, quote, separator, extra)
  End Function

  ''' <summary>With isUnique a value already held is not added again, and False is returned.</summary>
  Public Function Add(ByVal value As String, ByVal isUnique As Boolean, ByVal quote As String, ByVal separator As String, ByVal extra As String) As Boolean
    If value Is Nothing Then value = ""
    If isUnique AndAlso IsFind(value) Then Return False
    Dim q As String = value
    If "" <> quote Then q = quote & Replace(value, quote, quote & quote) & quote
    mItems.Add(q)
    mSeparators.Add(separator)
    ReDim Preserve mValues(mValues.Length)
    mValues(mValues.Length - 1) = value
    mExtras.Add(extra)
    Return True
  End Function

  Public ReadOnly Property List As String()
    Get
      Return mValues
    End Get
  End Property

  Public ReadOnly Property ExtraList As String()
    Get
      Return mExtras.ToArray()
    End Get
  End Property

  Public ReadOnly Property Count As Integer
    Get
      Return mValues.Length
    End Get
  End Property

  Public ReadOnly Property IsEmpty As Boolean
    Get
      Return 0 = mValues.Length
    End Get
  End Property

  Public Function FindIndex(ByVal value As String) As Integer
    Return Array.IndexOf(mValues, value)
  End Function

  ''' <summary>The item itself when it is in the list, else "".</summary>
  Public Function Find(ByVal value As String) As String
    Return If(IsFind(value), value, "")
  End Function

  Public Function IsFind(ByVal value As String) As Boolean
    Return 0 <= Array.IndexOf(mValues, value)
  End Function

  ''' <summary>The items joined by their separators.</summary>
  Public Function TextExceptSQL() As String
    Dim sb As New Text.StringBuilder
    For i As Integer = 0 To mItems.Count - 1
      If 0 < i Then sb.Append(mSeparators(i - 1))
      sb.Append(mItems(i))
    Next
    Return sb.ToString()
  End Function

  ''' <summary>
  ''' "[col] In (items)" (" And " before it when isAnd, "Not In" when isNotIn); with an empty col the items alone.
  ''' An empty list gives "".
  ''' </summary>
  Public Function Text(ByVal colName As String, Optional ByVal isAnd As Boolean = False, Optional ByVal isNotIn As Boolean = False) As String
    If IsEmpty Then Return ""
    If "" = colName Then Return TextExceptSQL()
    If InStr(colName, "[") = 0 AndAlso InStr(colName, "(") = 0 Then colName = "[" & colName & "]"
    Return String.Format("{0}{1} {2} ({3})", If(isAnd, " And ", ""), colName, If(isNotIn, "Not In", "In"), TextExceptSQL())
  End Function

  Public Overrides Function ToString() As String
    Return TextExceptSQL()
  End Function

End Class
