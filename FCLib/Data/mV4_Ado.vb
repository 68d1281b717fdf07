''' <summary>Where-clause builders (values quoted and escaped) and table names of the V4 screens.</summary>
Public Module mV4_Ado

  Public Const TBL_施設_問合せ As String = "T_施設_問合せ"

  Private Function Quote(ByVal v As String) As String
    Return "'" & Replace(v, "'", "''") & "'"
  End Function

  Private Function Col(ByVal name As String, ByVal defaultName As String) As String
    If "" = name Then name = defaultName
    If InStr(name, "[") > 0 OrElse InStr(name, "(") > 0 Then Return name
    Return "[" & name & "]"
  End Function

  ''' <summary>[更新キー] = 'key' (&lt;&gt; when isNotEqual).</summary>
  Public Function SQL_検索_更新キー(ByVal key As String, Optional ByVal isNotEqual As Boolean = False) As String
    Return SQL_検索_任意のキー("更新キー", key, isNotEqual)
  End Function

  Public Function SQL_検索_FK_利用者(ByVal key As String, Optional ByVal isNotEqual As Boolean = False) As String
    Return SQL_検索_任意のキー("FK_利用者", key, isNotEqual)
  End Function

  Public Function SQL_検索_FK_事業所(ByVal key As String, Optional ByVal isNotEqual As Boolean = False) As String
    Return SQL_検索_任意のキー("FK_事業所", key, isNotEqual)
  End Function

  ''' <summary>[col] = 'value' (&lt;&gt; when isNotEqual); an empty col is [キー].</summary>
  Public Function SQL_検索_任意のキー(ByVal colName As String, ByVal value As String, Optional ByVal isNotEqual As Boolean = False) As String
    Return String.Format("{0} {1} {2}", Col(colName, "キー"), If(isNotEqual, "<>", "="), Quote(value))
  End Function

  ''' <summary>([col] Between 'from' And 'to').</summary>
  Public Function SQL_検索_任意のキー_Between(ByVal colName As String, ByVal fromValue As String, ByVal toValue As String) As String
    Return String.Format("({0} Between {1} And {2})", Col(colName, "キー"), Quote(fromValue), Quote(toValue))
  End Function

  ''' <summary>
  ''' Rows whose period [start col]..[end col] overlaps fromValue..toValue; with isEndOpen an empty end means the
  ''' period has not ended.
  ''' </summary>
  Public Function SQL_検索_任意のキー_両方の範囲内(ByVal startCol As String, ByVal endCol As String, ByVal fromValue As Object, ByVal toValue As Object, Optional ByVal isEndOpen As Boolean = False) As String
    Dim f As String = Quote(ValueText(fromValue))
    Dim t As String = Quote(ValueText(toValue))
    Dim e As String = Col(endCol, "終了日")
    Return String.Format("({0} <= {1} And ({2} >= {3}{4}))", Col(startCol, "開始日"), t, e, f, If(isEndOpen, " Or " & e & " Is Null", ""))
  End Function

  Private Function ValueText(ByVal v As Object) As String
    If TypeOf v Is Date Then Return CDate(v).ToString("yyyy/MM/dd HH:mm:ss")
    Return Convert.ToString(v)
  End Function

  ''' <summary>[col] within the month YYYYMM; an empty col is [対象年月日].</summary>
  Public Function SQL_検索_日時を年月YYYYMMで絞込み(ByVal colName As String, ByVal yyyymm As Integer) As String
    Dim first As New Date(yyyymm \ 100, yyyymm Mod 100, 1)
    Return String.Format("({0} >= {1} And {0} < {2})", Col(colName, "対象年月日"), Quote(first.ToString("yyyy/MM/dd")), Quote(first.AddMonths(1).ToString("yyyy/MM/dd")))
  End Function

  ''' <summary>[col] on the day; an empty col is [対象年月日].</summary>
  Public Function SQL_検索_日時を年月日で絞込み(ByVal colName As String, ByVal day As Date) As String
    Return String.Format("({0} >= {1} And {0} < {2})", Col(colName, "対象年月日"), Quote(day.Date.ToString("yyyy/MM/dd")), Quote(day.Date.AddDays(1).ToString("yyyy/MM/dd")))
  End Function

End Module
