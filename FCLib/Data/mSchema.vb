''' <summary>
''' The database schema as the program ships it: a CREATE TABLE script (014's resource CreateTable_SQL_V6_居宅版,
''' one "CREATE TABLE [dbo].[t] ( [col] [type] (len) ... ) ON [PRIMARY]" block per table, ended by GO). It is
''' parsed into SCHEMA_TBLS / SCHEMA_COLS; UpdateSqlSchema creates the missing tables and adds the missing
''' columns of the database; a "-- 旧バージョンのみ" line before a block marks a table of old versions only.
''' </summary>
Public Module mSchema

  Public Class SCHEMA_COLS
    Public colName As String
    ''' <summary>varchar, int, datetime, varbinary or uniqueidentifier.</summary>
    Public colType As String
    ''' <summary>-1 for max.</summary>
    Public colLen As Integer
    ''' <summary>The column's definition as the script gives it.</summary>
    Public colText As String
  End Class

  Public Class SCHEMA_TBLS
    Public TableName As String
    Public cols As New List(Of SCHEMA_COLS)
    Public isOnlyExistOldVersion As Boolean = False
    ''' <summary>The CREATE TABLE statement as the script gives it.</summary>
    Public createText As String
  End Class

  Private mSqlText As String = ""
  Private mTables As New List(Of SCHEMA_TBLS)
  Private mIndex As New Dictionary(Of String, Dictionary(Of String, SCHEMA_COLS))(StringComparer.OrdinalIgnoreCase)

  ''' <summary>The tables of the script last given to UpdateSqlSchema / CreateFirstCareTables / Schema_GetColInf.</summary>
  Public ReadOnly Property SchemaAllTables As List(Of SCHEMA_TBLS)
    Get
      Return mTables
    End Get
  End Property

  Private ReadOnly TableHead As New Text.RegularExpressions.Regex("CREATE\s+TABLE\s+(?:\[dbo\]\.)?\[([^\]]+)\]\s*\(", Text.RegularExpressions.RegexOptions.IgnoreCase)
  Private ReadOnly ColumnLine As New Text.RegularExpressions.Regex("^\s*\[([^\]]+)\]\s+\[?(\w+)\]?\s*(?:\(\s*(\w+)\s*\))?(.*?)\s*,?\s*$")

  Private Sub Load(ByVal sqlText As String)
    If sqlText Is Nothing Then sqlText = ""
    If mSqlText = sqlText AndAlso 0 < mTables.Count Then Exit Sub
    Dim tables As New List(Of SCHEMA_TBLS)
    Dim index As New Dictionary(Of String, Dictionary(Of String, SCHEMA_COLS))(StringComparer.OrdinalIgnoreCase)
    Dim lines() As String = sqlText.Replace(vbCrLf, vbLf).Split(CChar(vbLf))
    Dim current As SCHEMA_TBLS = Nothing
    Dim block As Text.StringBuilder = Nothing
    Dim isOld As Boolean = False
    For Each line As String In lines
      If current Is Nothing Then
        Dim m As Text.RegularExpressions.Match = TableHead.Match(line)
        If m.Success Then
          current = New SCHEMA_TBLS With {.TableName = m.Groups(1).Value, .isOnlyExistOldVersion = isOld}
          block = New Text.StringBuilder(line & vbCrLf)
          isOld = False
        ElseIf 0 < InStr(line, "旧バージョンのみ") Then
          isOld = True
        End If
        Continue For
      End If
      block.Append(line & vbCrLf)
      If line.TrimStart().StartsWith(")") Then
        current.createText = block.ToString()
        tables.Add(current)
        Dim cols As New Dictionary(Of String, SCHEMA_COLS)(StringComparer.OrdinalIgnoreCase)
        For Each c As SCHEMA_COLS In current.cols
          If Not cols.ContainsKey(c.colName) Then cols.Add(c.colName, c)
        Next
        index(current.TableName) = cols
        current = Nothing
        Continue For
      End If
      Dim cm As Text.RegularExpressions.Match = ColumnLine.Match(line)
      If cm.Success Then
        Dim lenText As String = cm.Groups(3).Value
        current.cols.Add(New SCHEMA_COLS With {
          .colName = cm.Groups(1).Value,
          .colType = cm.Groups(2).Value.ToLower(),
          .colLen = If(LCase(lenText) = "max", -1, CInt(Val(lenText))),
          .colText = line.Trim().TrimEnd(","c).Trim()})
      End If
    Next
    mTables = tables
    mIndex = index
    mSqlText = sqlText
  End Sub

  ''' <summary>The type and length of a column of the script; an empty type when the script does not hold it.</summary>
  Public Sub Schema_GetColInf(ByVal tableName As String, ByVal colName As String, ByRef sqlType As String, ByRef sqlSize As Integer, ByVal sqlText As String)
    Load(sqlText)
    sqlType = "" : sqlSize = 0
    Dim cols As Dictionary(Of String, SCHEMA_COLS) = Nothing
    If Not mIndex.TryGetValue(tableName, cols) Then Exit Sub
    Dim c As SCHEMA_COLS = Nothing
    If Not cols.TryGetValue(colName, c) Then Exit Sub
    sqlType = c.colType
    sqlSize = c.colLen
  End Sub

  ''' <summary>Creates the tables and adds the columns of the script that the database lacks.</summary>
  Public Sub UpdateSqlSchema(ByVal sqlText As String, ByVal lblMsg As Label, ByVal pbar As ProgressBar)
    Load(sqlText)
    Dim ado As cAdo = fc.AdoObj_Upd
    Dim existing As New HashSet(Of String)(ado.GetTableList(), StringComparer.OrdinalIgnoreCase)
    Dim n As Integer = 0
    For Each tbl As SCHEMA_TBLS In mTables
      n += 1
      If pbar IsNot Nothing Then
        pbar.Maximum = mTables.Count
        pbar.Value = n
        pbar.Refresh()
      End If
      If lblMsg IsNot Nothing Then
        lblMsg.Text = "データベースの更新中...(" & n & "/" & mTables.Count & ")"
        lblMsg.Refresh()
      End If
      If tbl.isOnlyExistOldVersion Then Continue For
      If Not existing.Contains(tbl.TableName) Then
        ado.ExecCmd(tbl.createText, False)
        Continue For
      End If
      Dim cols As New HashSet(Of String)(ado.GetColumnList(tbl.TableName), StringComparer.OrdinalIgnoreCase)
      For Each c As SCHEMA_COLS In tbl.cols
        If cols.Contains(c.colName) Then Continue For
        ado.ExecCmd(String.Format("ALTER TABLE [dbo].[{0}] ADD {1}", tbl.TableName, c.colText), False)
      Next
    Next
  End Sub

  ''' <summary>Makes the tables of the script in a new database.</summary>
  Public Function CreateFirstCareTables(ByVal sqlText As String) As Boolean
    Try
      UpdateSqlSchema(sqlText, Nothing, Nothing)
      Return True
    Catch ex As Exception
      MsgBox("テーブルの作成に失敗しました。" & vbCr & ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>Writes the script last read into a file (Shift_JIS) beside a backup.</summary>
  Public Sub CopySQL定義体ToBackupFolder(ByVal fileName As String)
    If "" = mSqlText Then Exit Sub
    IO.File.WriteAllText(fileName, mSqlText, Text.Encoding.GetEncoding("Shift_JIS"))
  End Sub

End Module
