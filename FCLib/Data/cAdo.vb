Imports System.Configuration
Imports System.Data.Common

''' <summary>
''' Recordset-style access to the FirstCare database. A query (GetRs, GetRs_SelectAll, GetRs_Update) reads its
''' rows into memory; EOF / MoveNext walk them; Get*/Set* read and change the current row; Append adds a row;
''' Update writes the added and changed rows back, keyed on [更新キー] (a new row gets a new key, GuidKey).
''' Deletion is logical (Delete sets [レコード削除情報]) unless PhysicalDelete is called, and every select made
''' from a table name leaves out logically deleted rows. Connections come from the ini file's [MSEE] ds,
''' instance and db, and open through DbProviderFactories with the provider the .config names (appSettings
''' "DbProviderName", or the providerName of connectionStrings "FirstCare"), System.Data.SqlClient otherwise.
''' </summary>
Partial Public Class cAdo
  Implements IDisposable

  Public Delegate Function updateProc(ByVal adoObj As cAdo) As Boolean

  ''' <summary>True while a LockDB transaction is open on any cAdo.</summary>
  Public Shared Isロック中 As Boolean = False

  ''' <summary>The SQL Server Compact code path; this library always talks to SQL Server.</summary>
  Public Shared ReadOnly Property IsCe As Boolean
    Get
      Return False
    End Get
  End Property

  Private ReadOnly mIsReadOnly As Boolean
  Private mCon As DbConnection
  Private mTran As DbTransaction
  Friend mLockDepth As Integer = 0
  Friend mLock管理情報項目 As String = ""
  Friend mLock管理情報日時 As Date = Nothing
  Private mTable As New DataTable
  Private mPos As Integer = 0
  Private mRead As Integer = 0
  Private mTableName As String = ""

  Public PreviousSqlText As String = ""
  Public ExecCmd後の処理件数 As Integer = 0
  ''' <summary>The [更新キー] of the row that the last Update inserted.</summary>
  Public GuidKey As String = ""

  ''' <param name="isReadOnly">True for reading (the sequential object), False for updating.</param>
  Public Sub New(Optional ByVal isReadOnly As Boolean = True)
    mIsReadOnly = isReadOnly
  End Sub

#Region "connection"

  ''' <summary>The provider invariant name the program's .config gives, else System.Data.SqlClient.</summary>
  Public Shared Function ProviderName() As String
    Dim name As String = ConfigurationManager.AppSettings("DbProviderName")
    If String.IsNullOrEmpty(name) Then
      Dim cs As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("FirstCare")
      If cs IsNot Nothing Then name = cs.ProviderName
    End If
    If String.IsNullOrEmpty(name) Then name = "System.Data.SqlClient"
    Return name
  End Function

  Public Shared Function Factory() As DbProviderFactory
    Return DbProviderFactories.GetFactory(ProviderName())
  End Function

  ''' <summary>
  ''' Data Source is ds (else the ini's server, else this computer) with the ini's instance; Initial Catalog is db (else the session's
  ''' database, else the ini's), left out when isDB名を含めない.
  ''' </summary>
  Public Shared Function makeConnectionString(ByVal ds As String, ByVal db As String, ByVal isDB名を含めない As Boolean) As String
    If "" = ds Then ds = PropIni.MSEE_ServerName
    If "" = ds Then ds = "(local)"
    If "" <> PropIni.MSEE_InstanceName AndAlso InStr(ds, "\") = 0 Then ds = ds & "\" & PropIni.MSEE_InstanceName
    If "" = db Then db = PropRes.SQL_DbName
    If "" = db Then db = PropIni.MSEE_DbName
    Dim stDB As String = ""
    If Not isDB名を含めない Then stDB = String.Format("Initial Catalog={0};", db)
    Return String.Format("Data Source={0};{1}user id=sa;password={2};", UCase(ds), stDB, xConst.DB_PASSWORD)
  End Function

  ''' <summary>The open connection (opened on first use, and again after Close).</summary>
  Public ReadOnly Property Con As DbConnection
    Get
      If mCon Is Nothing Then
        mCon = Factory().CreateConnection()
        mCon.ConnectionString = makeConnectionString("", "", False)
      End If
      If mCon.State <> ConnectionState.Open Then mCon.Open()
      Return mCon
    End Get
  End Property

  Public ReadOnly Property DBName As String
    Get
      Return Con.Database
    End Get
  End Property

  Public Sub Close()
    If mTran IsNot Nothing Then
      mTran.Rollback()
      mTran = Nothing
      mLockDepth = 0
    End If
    If mCon IsNot Nothing Then
      mCon.Close()
      mCon.Dispose()
      mCon = Nothing
    End If
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    Close()
  End Sub

  ''' <summary>The databases of the server (ds\instance, else the ini's), system databases left out.</summary>
  Public Shared Sub GetDataBaseList(ByRef dbList As List(Of String), ByVal ds As String, ByVal instance As String, ByVal timeoutSeconds As Integer)
    dbList = New List(Of String)
    If "" = ds Then ds = PropIni.MSEE_ServerName
    If "" = instance Then instance = PropIni.MSEE_InstanceName
    If "" <> instance Then ds = ds & "\" & instance
    Using con As DbConnection = Factory().CreateConnection()
      con.ConnectionString = makeConnectionString(ds, "master", False) & If(0 < timeoutSeconds, "Connect Timeout=" & timeoutSeconds & ";", "")
      con.Open()
      Using cmd As DbCommand = con.CreateCommand()
        cmd.CommandText = "Select [name] From master.dbo.sysdatabases Where [dbid] > 4 Order By [name]"
        Using rd As DbDataReader = cmd.ExecuteReader()
          While rd.Read()
            dbList.Add(CStr(rd.GetValue(0)))
          End While
        End Using
      End Using
    End Using
  End Sub

#End Region

#Region "transactions"

  Public Sub BeginTransaction()
    If mLockDepth = 0 Then mTran = Con.BeginTransaction()
    mLockDepth += 1
  End Sub

  Public Sub CommitTransaction()
    If mLockDepth <= 0 Then Exit Sub
    mLockDepth -= 1
    If mLockDepth = 0 AndAlso mTran IsNot Nothing Then
      mTran.Commit()
      mTran = Nothing
    End If
  End Sub

  Public Sub RollbackTransaction()
    If mTran IsNot Nothing Then mTran.Rollback()
    mTran = Nothing
    mLockDepth = 0
  End Sub

  Public ReadOnly Property IsInTransaction As Boolean
    Get
      Return mTran IsNot Nothing
    End Get
  End Property

  Public Sub UnLockDB()
    mLock.UnLockDB(Me)
  End Sub

  Public Sub CancelLockDB()
    mLock.CancelLockDB(Me)
  End Sub

  ''' <summary>Runs proc under the database lock: committed when it returns True, rolled back otherwise.</summary>
  Public Function LockありのDB更新(ByVal proc As updateProc) As Boolean
    mLock.LockDB(Me)
    Try
      If proc(Me) Then
        mLock.UnLockDB(Me)
        Return True
      End If
      mLock.CancelLockDB(Me)
      Return False
    Catch ex As Exception
      mLock.CancelLockDB(Me)
      Debug.Print("LockありのDB更新: " & ex.Message & vbCrLf & PreviousSqlText)
      Return False
    End Try
  End Function

#End Region

#Region "commands"

  Private Function NewCommand(ByVal sql As String) As DbCommand
    Dim cmd As DbCommand = Con.CreateCommand()
    cmd.CommandText = sql
    cmd.Transaction = mTran
    PreviousSqlText = sql
    Return cmd
  End Function

  Private Sub AddParameter(ByVal cmd As DbCommand, ByVal name As String, ByVal value As Object)
    Dim p As DbParameter = cmd.CreateParameter()
    p.ParameterName = name
    p.Value = If(value, DBNull.Value)
    cmd.Parameters.Add(p)
  End Sub

  ''' <summary>Runs a statement that returns no rows; ExecCmd後の処理件数 holds the rows it touched.</summary>
  Public Function ExecCmd(ByVal sql As String, Optional ByVal isErrorPrint As Boolean = True) As Integer
    Try
      Using cmd As DbCommand = NewCommand(sql)
        ExecCmd後の処理件数 = cmd.ExecuteNonQuery()
      End Using
    Catch ex As Exception
      If isErrorPrint Then Debug.Print("ExecCmd: " & ex.Message & vbCrLf & sql)
      Throw
    End Try
    Return ExecCmd後の処理件数
  End Function

  ''' <summary>Physically deletes the rows of the table that match where.</summary>
  Public Function ExeCmd_Delete(ByVal tableName As String, ByVal where As String) As Integer
    Return ExecCmd(String.Format("Delete From [{0}] Where {1}", tableName, where), False)
  End Function

  Public Function ExeCmd_Truncate(ByVal tableName As String) As Integer
    Return ExecCmd(String.Format("Truncate Table [{0}]", tableName), False)
  End Function

  ''' <summary>Marks the matching rows deleted ([レコード削除情報] and [レコード更新情報] set to now).</summary>
  Public Function ReflectDeleteToDB(ByVal tableName As String, ByVal where As String) As Boolean
    Using cmd As DbCommand = NewCommand(String.Format("Update [{0}] Set [レコード削除情報] = @now, [レコード更新情報] = @now{1}({2})",
                                                      tableName, mAdo.AdoMakeSqlWhere("", False), where))
      AddParameter(cmd, "@now", GetObjDate(False))
      ExecCmd後の処理件数 = cmd.ExecuteNonQuery()
    End Using
    Return True
  End Function

  Public Function GetDataTable(ByVal sql As String) As DataTable
    Using cmd As DbCommand = NewCommand(sql)
      Using rd As DbDataReader = cmd.ExecuteReader()
        Return ReadTable(rd)
      End Using
    End Using
  End Function

  Private Shared Function ReadTable(ByVal rd As DbDataReader) As DataTable
    Dim dt As New DataTable
    For i As Integer = 0 To rd.FieldCount - 1
      Dim name As String = rd.GetName(i)
      If "" = name Then name = "Column" & (i + 1)
      Dim unique As String = name
      Dim n As Integer = 1
      While dt.Columns.Contains(unique)
        n += 1 : unique = name & n
      End While
      Dim t As Type = rd.GetFieldType(i)
      dt.Columns.Add(unique, If(t Is Nothing, GetType(Object), t))
    Next
    Dim values(rd.FieldCount - 1) As Object
    dt.BeginLoadData()
    While rd.Read()
      rd.GetValues(values)
      dt.LoadDataRow(values, True)
    End While
    dt.EndLoadData()
    Return dt
  End Function

  ''' <summary>The server's current time.</summary>
  Public Function GetObjDate(ByVal isServerTime As Boolean) As Date
    Using cmd As DbCommand = NewCommand("Select GetDate()")
      Return ToDate(cmd.ExecuteScalar())
    End Using
  End Function

  ''' <summary>Who updates: this computer and the logged-in user.</summary>
  Public Function Get更新ユーザー情報() As String
    Return Environment.MachineName & ":" & PropRes.LoginUserId
  End Function

  Public Function GetTableList() As String()
    Dim r As New List(Of String)
    For Each row As DataRow In GetDataTable("Select [name] From sysobjects Where [xtype] = 'U' Order By [name]").Rows
      r.Add(CStr(row(0)))
    Next
    Return r.ToArray()
  End Function

  Public Function GetColumnList(ByVal tableName As String) As String()
    Dim r As New List(Of String)
    For Each col As DataColumn In GetDataTable(String.Format("Select * From [{0}] Where 1 = 0", tableName)).Columns
      r.Add(col.ColumnName)
    Next
    Return r.ToArray()
  End Function

  ''' <summary>The type (lower case) and size of one column of a table; an empty type when the column is absent.</summary>
  Public Sub GetColInf(ByVal tableName As String, ByVal index As Integer, ByRef colName As String, ByRef colType As String, ByRef colLen As Integer)
    colType = "" : colLen = 0
    Using cmd As DbCommand = NewCommand(String.Format("Select * From [{0}] Where 1 = 0", tableName))
      Using rd As DbDataReader = cmd.ExecuteReader()
        For i As Integer = 0 To rd.FieldCount - 1
          If (0 < index AndAlso i = index - 1) OrElse (0 >= index AndAlso LCase(rd.GetName(i)) = LCase(colName)) Then
            colName = rd.GetName(i)
            colType = LCase(rd.GetDataTypeName(i))
            colLen = -1
            Exit For
          End If
        Next
      End Using
    End Using
  End Sub

  Public Function Null2Int(ByVal v As Integer) As Integer
    Return mAdo.Null2Int(v)
  End Function

  Public Function Null2Int(ByVal v As Long) As Integer
    Return mAdo.Null2Int(v)
  End Function

  Public Function isNullDate(ByVal d As Date) As Boolean
    Return mAdo.isNullDate(d)
  End Function

  Public Function AdoMakeSQLWhere(Optional ByVal prefix As String = "", Optional ByVal isSingle As Boolean = False) As String
    Return mAdo.AdoMakeSqlWhere(prefix, isSingle)
  End Function

#End Region

#Region "recordset"

  ''' <summary>Reads the rows of any select.</summary>
  Public Sub GetRs(ByVal sql As String)
    Using cmd As DbCommand = NewCommand(sql)
      Using rd As DbDataReader = cmd.ExecuteReader()
        mTable = ReadTable(rd)
      End Using
    End Using
    mPos = 0 : mRead = mTable.Rows.Count
    Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(sql, "\bFrom\s+(?:\[?dbo\]?\.)?(?:\[([^\]]+)\]|([^\s,()]+))", Text.RegularExpressions.RegexOptions.IgnoreCase)
    mTableName = If(m.Success, If(m.Groups(1).Success, m.Groups(1).Value, m.Groups(2).Value), "")
  End Sub

  ''' <summary>The select built in a StringBuilder.</summary>
  Public Sub GetRs(ByVal sql As Text.StringBuilder)
    GetRs(sql.ToString())
  End Sub

  Private Shared Function SelectText(ByVal fields As String, ByVal tableName As String, ByVal where As String, ByVal order As String) As String
    Dim sql As String = String.Format("Select {0} From [{1}]", fields, tableName)
    If "" = Trim(where) Then
      sql &= mAdo.AdoMakeSqlWhere("", True)
    Else
      sql &= mAdo.AdoMakeSqlWhere("", False) & where
    End If
    If "" <> Trim(order) Then
      If InStr(LCase(order), "order by") = 0 Then order = " Order By " & order
      sql &= " " & order
    End If
    Return sql
  End Function

  ''' <summary>The rows of the table that match where (not deleted), in the given order; with no table name, where is the whole select.</summary>
  Public Sub GetRs_SelectAll(ByVal tableName As String, Optional ByVal where As String = "", Optional ByVal order As String = "")
    GetRs(If("" = tableName, where, SelectText("*", tableName, where, order)))
    mTableName = tableName
  End Sub

  ''' <summary>The same rows as GetRs_SelectAll, opened for Set*/Append/Delete and Update.</summary>
  Public Sub GetRs_Update(ByVal tableName As String, Optional ByVal where As String = "")
    GetRs_SelectAll(tableName, where, "")
  End Sub

  ''' <summary>How many rows match where: the rows not deleted, or every row when isAll.</summary>
  Public Function GetRs_SelectCount(ByVal tableName As String, ByVal where As String, Optional ByVal order As String = "", Optional ByVal isAll As Boolean = False) As Integer
    Dim sql As String
    If isAll Then
      sql = String.Format("Select Count(*) From [{0}]", tableName) & If("" = Trim(where), "", " Where " & where)
    Else
      sql = SelectText("Count(*)", tableName, where, "")
    End If
    Using cmd As DbCommand = NewCommand(sql)
      Return CInt(cmd.ExecuteScalar())
    End Using
  End Function

  ''' <summary>Past the rows the select read and any appended row not yet written: a row Update inserted stays current
  ''' (readable, settable) but is EOF, so the next save on this recordset appends again.</summary>
  Public ReadOnly Property EOF As Boolean
    Get
      Return mPos >= mTable.Rows.Count OrElse (mPos >= mRead AndAlso mTable.Rows(mPos).RowState <> DataRowState.Added)
    End Get
  End Property

  Public ReadOnly Property GetRs_EOF As Boolean
    Get
      Return EOF
    End Get
  End Property

  Public Sub MoveNext()
    If mPos < mTable.Rows.Count Then mPos += 1
  End Sub

  Public ReadOnly Property RecordCount As Integer
    Get
      Return mTable.Rows.Count
    End Get
  End Property

  Public Property TableName As String
    Get
      Return mTableName
    End Get
    Set(value As String)
      mTableName = value
    End Set
  End Property

  Private Function Value(ByVal col As String) As Object
    ' Callers name a column bare or bracketed as in SQL ("[更新キー]").
    If col.StartsWith("[") AndAlso col.EndsWith("]") Then col = col.Substring(1, col.Length - 2)
    If mPos >= mTable.Rows.Count OrElse Not mTable.Columns.Contains(col) Then
      Debug.Print("cAdo: no value for [" & col & "] (" & mTableName & ")")
      Return DBNull.Value
    End If
    Return mTable.Rows(mPos)(col)
  End Function

  Public Function GetString(ByVal col As String) As String
    Dim v As Object = Value(col)
    If IsDBNull(v) OrElse v Is Nothing Then Return ""
    If TypeOf v Is Byte() Then Return mAdo.ConvertBytesToString(DirectCast(v, Byte()))
    Return Convert.ToString(v)
  End Function

  ''' <summary>The text of the column with its encoded characters restored.</summary>
  Public Function GetDecodeString(ByVal col As String) As String
    Return fc.s文字関係.DecodeChar(GetString(col))
  End Function

  ''' <summary>Integer.MinValue stands for NULL (see mAdo.isNullInt); so does a blank text (a flag query's ' ' for "not set").</summary>
  Public Function GetInt(ByVal col As String) As Integer
    Dim v As Object = Value(col)
    If IsDBNull(v) OrElse v Is Nothing OrElse "" = Trim(Convert.ToString(v)) Then Return Integer.MinValue
    Return CInt(v)
  End Function

  Public Function GetLong(ByVal col As String) As Long
    Dim v As Object = Value(col)
    If IsDBNull(v) OrElse v Is Nothing OrElse "" = Convert.ToString(v) Then Return Integer.MinValue
    Return CLng(v)
  End Function

  Public Function GetBoolean(ByVal col As String) As Boolean
    Dim v As Object = Value(col)
    If IsDBNull(v) OrElse v Is Nothing Then Return False
    If TypeOf v Is Boolean Then Return CBool(v)
    Dim s As String = Trim(Convert.ToString(v))
    If "" = s Then Return False
    If IsNumeric(s) Then Return 0 <> Val(s)
    Return LCase(s) = "true"
  End Function

  ''' <summary>Date.MinValue stands for NULL (see mAdo.isNullDate).</summary>
  Public Function GetDate(ByVal col As String) As Date
    Return ToDate(Value(col))
  End Function

  Private Shared Function ToDate(ByVal v As Object) As Date
    If IsDBNull(v) OrElse v Is Nothing Then Return Date.MinValue
    If TypeOf v Is Date Then Return CDate(v)
    Dim d As Date
    If Date.TryParse(Convert.ToString(v), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
    If Date.TryParse(Convert.ToString(v), d) Then Return d
    Return Date.MinValue
  End Function

  Public Function GetBytes(ByVal col As String) As Byte()
    Dim v As Object = Value(col)
    If IsDBNull(v) OrElse v Is Nothing Then Return Nothing
    If TypeOf v Is Byte() Then Return DirectCast(v, Byte())
    Return mAdo.ConvertStringToBytes(Convert.ToString(v))
  End Function

  Private Sub SetValue(ByVal col As String, ByVal v As Object)
    If mPos >= mTable.Rows.Count Then Throw New InvalidOperationException("cAdo: no current row to set [" & col & "] (" & mTableName & ")")
    If Not mTable.Columns.Contains(col) Then
      Debug.Print("cAdo: no column [" & col & "] in " & mTableName)
      Exit Sub
    End If
    Dim c As DataColumn = mTable.Columns(col)
    If c.ReadOnly Then c.ReadOnly = False
    If v Is Nothing Then v = DBNull.Value
    If Not IsDBNull(v) AndAlso Not c.DataType.IsInstanceOfType(v) AndAlso c.DataType IsNot GetType(Object) Then
      If TypeOf v Is String AndAlso "" = CStr(v) Then
        v = DBNull.Value
      ElseIf c.DataType Is GetType(Guid) Then
        v = New Guid(CStr(v))
      ElseIf c.DataType Is GetType(String) AndAlso TypeOf v Is Date Then
        v = CDate(v).ToString("yyyy/MM/dd HH:mm:ss")
      ElseIf c.DataType Is GetType(Boolean) AndAlso TypeOf v Is String Then
        v = (CStr(v) = "1" OrElse LCase(CStr(v)) = "true")
      Else
        v = Convert.ChangeType(v, c.DataType)
      End If
    End If
    mTable.Rows(mPos)(col) = v
  End Sub

  Public Sub SetString(ByVal col As String, ByVal v As String)
    SetValue(col, v)
  End Sub

  Public Sub SetInt(ByVal col As String, ByVal v As Integer)
    SetValue(col, If(mAdo.isNullInt(v), DBNull.Value, CObj(v)))
  End Sub

  Public Sub SetLong(ByVal col As String, ByVal v As Long)
    SetValue(col, If(Integer.MinValue = v, DBNull.Value, CObj(v)))
  End Sub

  Public Sub SetBoolean(ByVal col As String, ByVal v As Boolean)
    ' 有効フラグ's readers take a row as valid when the flag is set ([有効フラグ] Is Not Null, 有効フラグ <> ""):
    ' its False is NULL
    SetValue(col, If(v, "1", If(col = "有効フラグ", Nothing, "0")))
  End Sub

  Public Sub SetDate(ByVal col As String, ByVal v As Date)
    SetValue(col, If(mAdo.isNullDate(v), DBNull.Value, CObj(v)))
  End Sub

  Public Sub SetBytes(ByVal col As String, ByVal v As Byte())
    SetValue(col, v)
  End Sub

  ''' <summary>Adds an empty row and makes it current; Update inserts it.</summary>
  Public Sub Append()
    If mTable.Columns.Count = 0 AndAlso "" <> mTableName Then
      mTable = GetDataTable(String.Format("Select * From [{0}] Where 1 = 0", mTableName))
    End If
    mTable.Rows.Add(mTable.NewRow())
    mPos = mTable.Rows.Count - 1
  End Sub

  ''' <summary>Marks the current row deleted; Update writes it.</summary>
  Public Sub Delete()
    SetDate("レコード削除情報", GetObjDate(False))
  End Sub

  ''' <summary>Deletes the current row from the database at once.</summary>
  Public Sub PhysicalDelete()
    Dim key As String = GetString("更新キー")
    If "" = key Then Exit Sub
    Using cmd As DbCommand = NewCommand(String.Format("Delete From [{0}] Where [更新キー] = @key", mTableName))
      AddParameter(cmd, "@key", key)
      ExecCmd後の処理件数 = cmd.ExecuteNonQuery()
    End Using
    mTable.Rows(mPos).AcceptChanges()
  End Sub

  ''' <summary>
  ''' Writes the appended rows (INSERT, with a new [更新キー] and [レコード作成情報]) and the changed rows (UPDATE of
  ''' the changed columns where [更新キー] matches); both stamp [レコード更新情報] and [更新ユーザー情報].
  ''' </summary>
  Public Sub Update()
    If "" = mTableName Then Throw New InvalidOperationException("cAdo.Update: no table")
    Dim now As Date = Nothing
    For Each row As DataRow In mTable.Rows
      If row.RowState <> DataRowState.Added AndAlso row.RowState <> DataRowState.Modified Then Continue For
      If now = Nothing Then now = GetObjDate(False)
      Using cmd As DbCommand = NewCommand("")
        Dim names As New List(Of String)
        Dim n As Integer = 0
        Dim stamp = Sub(col As String, v As Object)
                      If Not mTable.Columns.Contains(col) Then Exit Sub
                      If row.RowState = DataRowState.Modified AndAlso Not Object.Equals(row(col, DataRowVersion.Original), row(col)) Then Exit Sub
                      If row.RowState = DataRowState.Added AndAlso Not IsDBNull(row(col)) Then Exit Sub
                      SetRowValue(row, col, v)
                    End Sub
        If row.RowState = DataRowState.Added Then
          If mTable.Columns.Contains("更新キー") AndAlso IsDBNull(row("更新キー")) Then SetRowValue(row, "更新キー", Guid.NewGuid())
          stamp("レコード作成情報", now)
        End If
        stamp("レコード更新情報", now)
        stamp("更新ユーザー情報", Get更新ユーザー情報())
        Dim sets As New List(Of String)
        For Each c As DataColumn In mTable.Columns
          Dim v As Object = row(c)
          If row.RowState = DataRowState.Added Then
            If IsDBNull(v) Then Continue For
          ElseIf Object.Equals(row(c, DataRowVersion.Original), v) Then
            Continue For
          End If
          n += 1
          AddParameter(cmd, "@p" & n, v)
          names.Add("[" & c.ColumnName & "]")
          sets.Add("[" & c.ColumnName & "] = @p" & n)
        Next
        If row.RowState = DataRowState.Added Then
          cmd.CommandText = String.Format("Insert Into [{0}] ({1}) Values ({2})", mTableName, String.Join(", ", names),
                                          String.Join(", ", Enumerable.Range(1, n).Select(Function(i) "@p" & i)))
          GuidKey = If(mTable.Columns.Contains("更新キー"), Convert.ToString(row("更新キー")), "")
        Else
          If 0 = sets.Count Then Continue For
          cmd.CommandText = String.Format("Update [{0}] Set {1} Where [更新キー] = @key", mTableName, String.Join(", ", sets))
          AddParameter(cmd, "@key", row("更新キー", DataRowVersion.Original))
        End If
        PreviousSqlText = cmd.CommandText
        ExecCmd後の処理件数 = cmd.ExecuteNonQuery()
      End Using
      row.AcceptChanges()
    Next
  End Sub

  Private Shared Sub SetRowValue(ByVal row As DataRow, ByVal col As String, ByVal v As Object)
    Dim c As DataColumn = row.Table.Columns(col)
    If c.ReadOnly Then c.ReadOnly = False
    If Not c.DataType.IsInstanceOfType(v) AndAlso c.DataType IsNot GetType(Object) Then
      If c.DataType Is GetType(String) Then
        v = If(TypeOf v Is Date, CDate(v).ToString("yyyy/MM/dd HH:mm:ss"), Convert.ToString(v))
      Else
        v = Convert.ChangeType(v, c.DataType)
      End If
    End If
    row(c) = v
  End Sub

#End Region

#Region "records and data objects"

  Private Shared Function PublicFields(ByVal obj As Object, ByVal fields As Reflection.FieldInfo()) As Reflection.FieldInfo()
    If fields Is Nothing Then fields = obj.GetType().GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
    Return fields
  End Function

  Private Shared Function ColumnName(ByVal field As Reflection.FieldInfo) As String
    Return field.Name.Trim("_"c)
  End Function

  ''' <summary>Copies the current row into the object's public fields of the same names (String, Integer, Long, Boolean, Date, Byte()).</summary>
  Public Sub Load_1レコード(ByVal obj As Object, ByVal fields As Reflection.FieldInfo())
    For Each f As Reflection.FieldInfo In PublicFields(obj, fields)
      Dim col As String = ColumnName(f)
      If Not mTable.Columns.Contains(col) Then Continue For
      LoadField(obj, f, col)
    Next
    Dim p As Reflection.PropertyInfo = obj.GetType().GetProperty("更新キー")
    If p IsNot Nothing AndAlso p.CanWrite AndAlso mTable.Columns.Contains("更新キー") Then p.SetValue(obj, GetString("更新キー"), Nothing)
  End Sub

  Private Sub LoadField(ByVal obj As Object, ByVal f As Reflection.FieldInfo, ByVal col As String)
    Dim t As Type = f.FieldType
    If t Is GetType(String) Then
      f.SetValue(obj, GetString(col))
    ElseIf t Is GetType(Integer) Then
      f.SetValue(obj, GetInt(col))
    ElseIf t Is GetType(Long) Then
      f.SetValue(obj, GetLong(col))
    ElseIf t Is GetType(Boolean) Then
      f.SetValue(obj, GetBoolean(col))
    ElseIf t Is GetType(Date) Then
      f.SetValue(obj, GetDate(col))
    ElseIf t Is GetType(Byte()) Then
      f.SetValue(obj, GetBytes(col))
    End If
  End Sub

  ''' <summary>
  ''' For a select joined to other tables: loads the columns that the select names as table.column or
  ''' table_column for the given table, the record's 更新キー too (as Load_1レコード does).
  ''' </summary>
  Public Sub Load_1レコードForLeftJoinSQL(ByVal obj As Object, ByVal tableName As String)
    For Each f As Reflection.FieldInfo In PublicFields(obj, Nothing)
      For Each col As String In {tableName & "." & ColumnName(f), tableName & "_" & ColumnName(f)}
        If mTable.Columns.Contains(col) Then LoadField(obj, f, col) : Exit For
      Next
    Next
    Dim p As Reflection.PropertyInfo = obj.GetType().GetProperty("更新キー")
    For Each col As String In {tableName & "." & "更新キー", tableName & "_" & "更新キー"}
      If p IsNot Nothing AndAlso p.CanWrite AndAlso mTable.Columns.Contains(col) Then p.SetValue(obj, GetString(col), Nothing) : Exit For
    Next
  End Sub

  ''' <summary>Copies the object's public fields into the current row's columns of the same names and writes the
  ''' row (Update), as the callers that look a row up, Append it when missing and save it with no Update expect.</summary>
  Public Sub Save_1レコード(ByVal obj As Object, ByVal fields As Reflection.FieldInfo())
    For Each f As Reflection.FieldInfo In PublicFields(obj, fields)
      Dim col As String = ColumnName(f)
      If Not mTable.Columns.Contains(col) OrElse "更新キー" = col Then Continue For
      Dim v As Object = f.GetValue(obj)
      If TypeOf v Is Integer Then
        SetInt(col, CInt(v))
      ElseIf TypeOf v Is Date Then
        SetDate(col, CDate(v))
      ElseIf TypeOf v Is Boolean Then
        SetBoolean(col, CBool(v))
      ElseIf TypeOf v Is String OrElse TypeOf v Is Long OrElse TypeOf v Is Byte() OrElse v Is Nothing Then
        SetValue(col, v)
      End If
    Next
    Update()
  End Sub

  ''' <summary>Inserts the object as a new row of its SQL_TblName table.</summary>
  Public Function Insert_1レコード(ByVal obj As Object) As Boolean
    Dim tbl As String = CStr(obj.GetType().GetProperty("SQL_TblName").GetValue(obj, Nothing))
    GetRs_Update(tbl, "[更新キー] Is Null")
    Append()
    Save_1レコード(obj, Nothing)
    Update()
    Return True
  End Function

#End Region

End Class
