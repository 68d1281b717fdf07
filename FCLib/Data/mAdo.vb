Imports System.Data.Common

''' <summary>Helpers of the data layer: NULL stand-ins, the soft-delete where clause, table names, FILESTREAM flags.</summary>
Public Module mAdo

  Public Const TBL_KAIGOSHIENKEIKA As String = "T_サービス計画_介護支援経過"
  Public Const TBL_ASESUMENTO As String = "T_アセスメント_簡易アセスメント"
  Public Const TBL_KEIKAKUSYO_1 As String = "T_サービス計画_居宅_計画書1"
  Public Const TBL_KEIKAKUSYO_2 As String = "T_サービス計画_居宅_計画書2"
  Public Const TBL_KEIKAKUSYO_3 As String = "T_サービス計画_居宅_計画書3"
  Public Const TBL_KEIKAKUSYO_WEEK As String = "T_サービス計画_居宅_計画書3_週間"
  Public Const TBL_KEIKAKUSYO_4 As String = "T_サービス計画_居宅_計画書4"
  Public Const TBL_KEIKAKUSYO_5_KIHON As String = "T_サービス計画_居宅_計画書5_基本"
  Public Const TBL_KEIKAKUSYO_5_SYOSAI As String = "T_サービス計画_居宅_計画書5_詳細"

  ''' <summary>The K_管理情報 column that records the move of the binary tables to FILESTREAM.</summary>
  Private Const FILESTREAM_FLAG As String = "FILESTREAM移行済み"

  ''' <summary>" Where {prefix.}[レコード削除情報] Is Null And " (without "And " when isSingle).</summary>
  Public Function AdoMakeSqlWhere(Optional ByVal prefix As String = "", Optional ByVal isSingle As Boolean = False) As String
    Dim sqlAND As String = ""
    If isSingle = False Then
      sqlAND = "And "
    End If
    If prefix <> "" Then
      prefix = prefix & "."
    End If
    Return String.Format(" Where {0}[レコード削除情報] Is Null {1}", prefix, sqlAND)
  End Function

  ''' <summary>The date a time of day alone stands on: SQL's 1899/12/30, the base of the week times (within SQL Server's datetime).</summary>
  Public ReadOnly 時刻の基準日 As Date = New Date(1899, 12, 30)

  ''' <summary>A date that stands for NULL (Date.MinValue, SQL's 1899/12/30 and 1900/1/1 defaults); 00:00 on 時刻の基準日 is the time 00:00.</summary>
  Public Function isNullDate(ByVal d As Date) As Boolean
    Return d <> 時刻の基準日 AndAlso fc.d日付関係.isNullDate(d)
  End Function

  Public Function isNullDate(ByVal d As String) As Boolean
    Return fc.d日付関係.isNullDate(d)
  End Function

  ''' <summary>
  ''' A schedule time, either a calendar date or a week time (SQL's 1899/12/30 base plus the weekday), stands for
  ''' no time only when it is Date.MinValue: the base dates are real week times here.
  ''' </summary>
  Public Function isNull_YMD_WeekYMD(ByVal d As Date) As Boolean
    Return d = Date.MinValue
  End Function

  ''' <summary>Integer.MinValue stands for NULL.</summary>
  Public Function isNullInt(ByVal v As Integer) As Boolean
    Return v = Integer.MinValue
  End Function

  Public Function isNullInt(ByVal v As Long) As Boolean
    Return v = Integer.MinValue
  End Function

  Public Function Null2Int(ByVal v As Integer) As Integer
    Return If(isNullInt(v), 0, v)
  End Function

  Public Function Null2Int(ByVal v As Long) As Integer
    Return If(isNullInt(v), 0, CInt(v))
  End Function

  ''' <summary>A number from any value (text, a field read as Object): Nothing, DBNull and text that is no number give 0, like the Integer form's null.</summary>
  Public Function Null2Int(ByVal v As Object) As Integer
    If TypeOf v Is Integer Then Return Null2Int(CInt(v))
    If TypeOf v Is Long Then Return Null2Int(CLng(v))
    Return fc.ToInt(v)
  End Function

  Public Function ConvertStringToBytes(ByVal s As String) As Byte()
    If s Is Nothing Then Return Nothing
    Return Text.Encoding.Unicode.GetBytes(s)
  End Function

  Public Function ConvertBytesToString(ByVal b As Byte()) As String
    If b Is Nothing Then Return ""
    Return Text.Encoding.Unicode.GetString(b)
  End Function

  ''' <summary>Creates the database on the ini's server (CREATE DATABASE through master).</summary>
  Public Function MSEE_CreateDataBase(ByVal dbName As String, ByVal isShowMsg As Boolean) As Boolean
    Try
      Using con As DbConnection = cAdo.Factory().CreateConnection()
        con.ConnectionString = cAdo.makeConnectionString("", "master", False)
        con.Open()
        Using cmd As DbCommand = con.CreateCommand()
          cmd.CommandText = String.Format("Create Database [{0}]", dbName.Replace("]", "]]"))
          cmd.ExecuteNonQuery()
        End Using
      End Using
      Return True
    Catch ex As Exception
      If isShowMsg Then MsgBox("データベース(" & dbName & ")の作成に失敗しました。" & vbCr & ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>The server's FILESTREAM access level is above 0.</summary>
  Public Function SqlInstanceSupportsFilestream(ByVal ds As String, ByVal instance As String) As Boolean
    Try
      Using con As DbConnection = cAdo.Factory().CreateConnection()
        con.ConnectionString = cAdo.makeConnectionString(ds & If("" = instance, "", "\" & instance), "master", False)
        con.Open()
        Using cmd As DbCommand = con.CreateCommand()
          cmd.CommandText = "Select ServerProperty('FilestreamEffectiveLevel')"
          Return 0 < Val(Convert.ToString(cmd.ExecuteScalar()))
        End Using
      End Using
    Catch ex As Exception
      Debug.Print("SqlInstanceSupportsFilestream: " & ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>The current database has a FILESTREAM file group.</summary>
  Public Function DatabaseSupportsFilestream() As Boolean
    Try
      fc.AdoObj_Seq.GetRs("Select Count(*) As [件数] From sys.database_files Where [type_desc] = 'FILESTREAM'")
      Return 0 < fc.AdoObj_Seq.GetInt("件数")
    Catch ex As Exception
      Debug.Print("DatabaseSupportsFilestream: " & ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>The binary tables have been moved to their FILESTREAM copies (*_FS).</summary>
  Public Function DatabaseIsMigratedToFilestream() As Boolean
    Try
      fc.AdoObj_Seq.GetRs_SelectAll("K_管理情報", "", "")
      Return Not fc.AdoObj_Seq.EOF AndAlso fc.AdoObj_Seq.GetBoolean(FILESTREAM_FLAG)
    Catch ex As Exception
      Debug.Print("DatabaseIsMigratedToFilestream: " & ex.Message)
      Return False
    End Try
  End Function

  Public Sub SetFilestreamMigrationFlag()
    Dim ado As cAdo = fc.AdoObj_Upd
    ado.GetRs_Update("K_管理情報", "")
    If ado.EOF Then ado.Append()
    ado.SetBoolean(FILESTREAM_FLAG, True)
    ado.Update()
  End Sub

End Module
