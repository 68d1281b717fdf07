Partial Public Module mAdo
  ''' <summary>A number from any value (text, a field read as Object): Nothing, DBNull and text that is no number give 0, like the Integer form's null.</summary>
  Public Function Null2Int(ByVal v As Object) As Integer
    If TypeOf v Is Integer Then Return Null2Int(CInt(v))
    If TypeOf v Is Long Then Return Null2Int(CLng(v))
    Return fc.ToInt(v)
  End Function
End Module
