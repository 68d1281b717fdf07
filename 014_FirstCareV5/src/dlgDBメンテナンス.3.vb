' Provides SQL Server maintenance on a form: it detaches or drops a chosen database, builds
' SELECT, COUNT, MAX, MIN, DELETE and UPDATE text from the search-condition grid, and fills a
' DataSet from a query. It also lists databases, tables and columns and runs statements with or
' without a transaction. Most connections come from fDB_GetConnectionString, which combines the
' server, the instance field, an optional catalog and sa credentials. The execution helpers return
' a row count raised to at least 1 on success, or エラー番号_ExecCommand after they have already shown
' the error. Callers compare the result only against エラー番号_ExecCommand.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports FCLib

Partial Public Class dlgDBメンテナンス
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Server host for connections. fDB_GetConnectionString falls back to the local computer name
    ''' when this is empty, but fDB_GetTableList uses it as it stands.
    ''' </summary>
    Public ログイン_コンピュータ名 As String
    ''' <summary>
    ''' Instance name placed after a backslash following the host in every connection string built
    ''' here.
    ''' </summary>
    Private instance As String

    '2015/02  0.0.0.7 ADOからADO.Netに変更

    Private Sub btnデタッチDB_Click(sender As Object, e As EventArgs) Handles btnデタッチDB.Click
        Dim iレコード数 As Integer
        Dim dbNm As String = ""
        Dim sqlStateMent As String

        ' Both -1 (nothing selected) and index 0 are rejected, so the first entry of the list can
        ' never be detached.
        If 0 >= cmbデタッチ専用データベース一覧.SelectedIndex Then    '項目名
            MsgBox("デタッチするデータベースを選択してください。")
            cmbデタッチ専用データベース一覧.Focus()
            Exit Sub

        End If
        dbNm = cmbデタッチ専用データベース一覧.SelectedItem

        Dim btn As MsgBoxResult
        btn = MsgBox("「" & dbNm & "」 をデタッチしますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question)
        If MsgBoxResult.No = btn Then Exit Sub
        ' sp_detach_db takes the name as a string literal, so single quotes are doubled; O'Hara
        ' becomes 'O''Hara'.
        sqlStateMent = "sp_detach_db '" & Replace(dbNm, "'", "''") & "'"
        ' The attach/detach helper connects without an Initial Catalog, so the connection does not
        ' name the target database as its catalog.
        iレコード数 = fDB_ExecCmd_アタッチデタッチ専用(sqlStateMent)
        ' On failure the helper has already shown the error, so only success needs a message here.
        If Not (エラー番号_ExecCommand = iレコード数) Then
            MsgBox("デタッチが成功しました。")
        End If
    End Sub

    Private Sub btnデータベースの削除_Click(sender As Object, e As EventArgs) Handles btnデータベースの削除.Click
        Dim iレコード数 As Integer
        Dim dbNm As String = ""
        Dim sqlStateMent As String

        If 0 >= cmbデタッチ専用データベース一覧.SelectedIndex Then    '項目名
            MsgBox("完全削除するデータベースを選択してください。")
            cmbデタッチ専用データベース一覧.Focus()
            Exit Sub

        End If
        dbNm = cmbデタッチ専用データベース一覧.SelectedItem

        Dim btn As MsgBoxResult
        btn = MsgBox("「" & dbNm & "」 データベースを完全に削除しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question)
        If MsgBoxResult.No = btn Then Exit Sub
        ' The name is a bracketed identifier, so closing brackets are doubled; a]b becomes [a]]b].
        sqlStateMent = "drop database [" & Replace(dbNm, "]", "]]") & "]"
        iレコード数 = fDB_ExecCmd_アタッチデタッチ専用(sqlStateMent)
        If Not (エラー番号_ExecCommand = iレコード数) Then
            MsgBox("データベースの完全削除が成功しました。")
        End If
    End Sub

    ''' <summary>
    ''' Returns table K_TBL, or Nothing when the query or the connection fails. mIsDB更新不可 goes back
    ''' to False only if no exception reaches the outer Catch, which in practice means Open
    ''' succeeded.
    ''' </summary>
    Private Function fDB_Select2DataSet(ByVal sql文 As String, Optional is接続時にDB名を含めない As Boolean = False) As DataSet
        Dim ds As DataSet = Nothing

        Using New cWaitカーソル(Me, True)
            ' Passing True omits Initial Catalog, for server-level queries.
            Dim stCon As String = fDB_GetConnectionString("", "", is接続時にDB名を含めない)

            Try
                mIsDB更新不可 = True
                Using sqlCon As New SqlConnection(stCon)
                    sqlCon.Open()

                    Try
                        Using da As New SqlDataAdapter(sql文, sqlCon)
                            ds = New DataSet
                            da.Fill(ds, "K_TBL")
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message & vbCr + vbCr + sql文, MsgBoxStyle.Critical)
                        ds = Nothing
                    End Try

                End Using
                mIsDB更新不可 = False
            Catch ex As Exception
                MsgBox(ex.Message & vbCr + vbCr + fDB_errConString(stCon), MsgBoxStyle.Critical)
            End Try
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' Column 0 of each grid row holds a column name, and columns 1 onward hold conditions. Cells
    ''' in one row are joined with Or, and rows are joined with And. A row 氏名 with cells 山田 and LIKE
    ''' '佐%' gives ([氏名] = '山田' Or [氏名]LIKE '佐%').
    ''' </summary>
    Private Function fDB_MakeSQL文(ByVal sql文_タイプ As enSQL文_タイプ, Optional ByVal iLimitレコード数 As Integer = -1, Optional ByVal isレコード更新情報を降順で読込む As Boolean = True) As String
        '2018/11/09
        Dim stTbl As String = " From "
        ' UPDATE names the table directly, without From.
        If sql文_タイプ = enSQL文_タイプ.Update文 Then stTbl = " "
        Dim tblNm As String = cmbテーブル名.SelectedItem
        stTbl = stTbl & "[" & Replace(tblNm, "]", "]]") & "]"

        '2018/11/09
        Dim sql文 As String
        Dim sqlレコード更新情報OrderBy As String = ""
        ' Ordering applies only to Select text, and is appended after the WHERE. K_log (any case)
        ' sorts by [日時]; every other table sorts by [レコード更新情報].
        If sql文_タイプ = enSQL文_タイプ.Select文 Then
            If isレコード更新情報を降順で読込む Then
                If UCase(tblNm) = UCase("K_log") Then
                    sqlレコード更新情報OrderBy = " Order by [日時] desc"
                Else
                    sqlレコード更新情報OrderBy = " Order by [レコード更新情報] desc"
                End If
            End If
        End If

        Dim sqlウエア As String
        Dim sql項目 As String
        Dim sqlサイズ As String
        Dim sql項目名 As String = ""
        sqlウエア = ""
        For Each R As DataGridViewRow In view検索条件.Rows
            '2018/11/09
            Dim 条件指定あり = False
            Dim 項目名 = ""

            Dim isなし = True
            sql項目 = ""
            For Each c As DataGridViewCell In R.Cells
                ' Column 0 is the column name itself and is never treated as a condition.
                If c.ColumnIndex >= 1 Then
                    項目名 = c.Value
                    ' An empty or Nothing cell compares equal to "" in VB, so it adds nothing.
                    If 項目名 = "" Then Continue For
                    If Not sql項目 = "" Then sql項目 = sql項目 & " Or "
                    Dim sql条件 = ""
                    ' The cell's opening text is upper-cased and prefix-matched against this list.
                    ' A match only decides that the text is kept verbatim, so "<" matching before
                    ' "<=" changes nothing. BETWEEN, LIKE and IN need a following space to match.
                    For Each 条件 As String In {"IS NULL", "IS NOT NULL", "=", "<>", "!=", "<", ">", "<=", ">=", "=<", "=>", "BETWEEN ", "LIKE ", "IN "}
                        If 条件 = UCase(Mid(項目名, 1, Len(条件))) Then
                            sql条件 = 条件
                            Exit For
                        End If
                    Next
                    ' Text without an operator becomes an equality. It is quoted unless it already
                    ' starts with a quote, in which case it is used unchanged.
                    If sql条件 = "" Then
                        sql条件 = " = "
                        ' O'Neil becomes 'O''Neil'.
                        If Not "'" = Mid(項目名, 1, Len("'")) Then 項目名 = "'" & Replace(項目名, "'", "''") & "'"
                    Else
                        sql条件 = ""
                    End If
                    項目名 = sql条件 & 項目名
                    sql項目 = sql項目 & "[" & R.Cells(0).Value & "]" & 項目名
                    ' Remembers the first column that has a condition, for the Count, Max and Min
                    ' forms.
                    If "" = sql項目名 Then sql項目名 = R.Cells(0).Value
                End If
            Next
            ' A row with no conditions contributes no parenthesised group.
            If Not "" = sql項目 Then
                If Not "" = sqlウエア Then sqlウエア = sqlウエア & " And "
                sqlウエア = sqlウエア & "(" & sql項目 & ")"
            End If
        Next

        '2018/11/09
        If Not "" = sqlウエア Then sqlウエア = " Where " & sqlウエア

        Dim sql先頭条件 As String = ""
        ' The default of -1, or zero, means no limit. A limit of 100 gives Top(100), which only
        ' the Select form uses.
        If 0 < iLimitレコード数 Then
            sql先頭条件 = "Top(" & iLimitレコード数 & ")"
        End If

        sql文 = ""
        If sql文_タイプ = enSQL文_タイプ.Select文 Then
            sqlサイズ = ""
            For Each R As DataGridViewRow In view検索条件.Rows
                ' Only rows whose name cell has a black font (RGB compared, alpha ignored) become
                ' selected columns.
                If Not (R.Cells(0).Style.ForeColor.R = Color.Black.R AndAlso R.Cells(0).Style.ForeColor.G = Color.Black.G AndAlso R.Cells(0).Style.ForeColor.B = Color.Black.B) Then
                    Continue For
                End If
                If Not ("" = sqlサイズ) Then sqlサイズ = sqlサイズ & ","
                sqlサイズ = sqlサイズ & "[" & R.Cells(0).Value & "]"
            Next
            ' With no black rows the query selects every column.
            If "" = sqlサイズ Then sqlサイズ = "*"
            sql文 = "Select " & sql先頭条件 & " " & sqlサイズ & " " & stTbl & " " & sqlウエア

        ElseIf sql文_タイプ = enSQL文_タイプ.SelectCount文 Then
            ' With no condition this is Count(*); otherwise it counts the first conditioned
            ' column.
            sql文 = "Select Count(" & IIf("" = sql項目名, "*", "[" & sql項目名 & "]") & ") As [Count値] " & stTbl & " " & sqlウエア
        ElseIf sql文_タイプ = enSQL文_タイプ.SelectMax文 Then
            sql文 = "Select Max([" & sql項目名 & "]) As [Max値] " & stTbl & " " & sqlウエア
        ElseIf sql文_タイプ = enSQL文_タイプ.SelectMin文 Then
            sql文 = "Select Min([" & sql項目名 & "]) As [Min値] " & stTbl & " " & sqlウエア
        ElseIf sql文_タイプ = enSQL文_タイプ.Delete文 Then
            sql文 = "Delete " & stTbl & " " & sqlウエア
            ' With no condition, the text gets an empty bracketed column name, which SQL Server
            ' rejects, so the statement fails instead of deleting every row.
            If "" = sqlウエア Then sql文 = sql文 & "Where [] = ''"
        ElseIf sql文_タイプ = enSQL文_タイプ.Update文 Then
            ' The Set clause names an empty column, which SQL Server rejects as written.
            sql文 = "Update " & stTbl & " Set [] = '' " & sqlウエア
        End If

        '2018/11/09
        sql文 = sql文 & sqlレコード更新情報OrderBy
        Return sql文
    End Function

    ''' <summary>
    ''' The host is chosen from the argument, then ログイン_コンピュータ名, then the computer name, and the
    ''' instance is appended. The whole source is upper-cased. Host pc01, instance inst and db care
    ''' give Data Source=PC01\INST;Initial Catalog=care;user id=sa;password=….
    ''' </summary>
    Private Function fDB_GetConnectionString(Optional ByVal ds As String = "", Optional ByVal db As String = "", Optional ByVal isDB名を含めない As Boolean = False) As String
        Const cSectionName As String = "MSEE"

        Dim stCon As String
        Dim stDB As String
        If "" = ds Then ds = ログイン_コンピュータ名
        If "" = ds Then ds = fc.nネットワーク関係.コンピュータ名()
        ds = ds & "\" & instance
        If "" = db Then
            ' Index 0 counts as no selection, so the value read through PropIni (section MSEE, key
            ' db) is used instead.
            If 0 < cmbデータベース名.SelectedIndex Then
                db = DirectCast(cmbデータベース名.SelectedItem, String)
            Else
                db = PropIni.GetString(cSectionName, "db", "firstCare.ini")
            End If
        End If

        stDB = ""
        ' Server-level callers omit the catalog so that the connection does not depend on a
        ' particular database.
        If Not isDB名を含めない Then stDB = String.Format("Initial Catalog={0};", db)

        stCon = ""
        stCon = stCon & String.Format("Data Source={0};{1}user id=sa;password={2};", UCase(ds), stDB, xConst.DB_PASSWORD)
        Return stCon
    End Function

    'データベース一覧を返す
    'データ無しはempty
    Private Function fDB_GetDatabaseList() As List(Of String)
        ' Reads master.dbo.sysdatabases without a catalog. It skips the four system databases and
        ' returns lower-case names, sorted. On error it shows the masked connection string and
        ' returns what was collected, possibly nothing.
        Dim stCon As String = fDB_GetConnectionString("", "", True)
        Dim DBlist As New List(Of String)
        Try
            Using sqlCon As New SqlConnection(stCon)
                sqlCon.Open()
                Dim n項目 As String = "Name"
                Dim stSelect As String = "Select " & n項目 & " From master.dbo.sysdatabases"
                Using sqlCmd As New SqlCommand(stSelect, sqlCon)

                    Using sqlReader As SqlDataReader = sqlCmd.ExecuteReader()
                        If sqlReader.HasRows Then
                            While sqlReader.Read()
                                ' Names are compared in lower case, so any spelling of the system
                                ' names is skipped.
                                Select Case LCase(sqlReader(n項目).ToString())
                                    Case LCase("master") : Continue While
                                    Case LCase("model") : Continue While
                                    Case LCase("tempdb") : Continue While
                                    Case LCase("msdb") : Continue While

                                End Select
                                DBlist.Add(LCase(sqlReader(n項目).ToString()))
                            End While
                        End If
                    End Using
                End Using
            End Using

            If 0 < DBlist.Count Then
                Dim sortedList As String() = DBlist.ToArray
                ' Array.Sort uses the default culture-sensitive string comparison.
                System.Array.Sort(sortedList)
                DBlist = sortedList.ToList
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCr + vbCr + fDB_errConString(stCon), MsgBoxStyle.Critical)
        End Try
        Return DBlist
    End Function

    ''' <summary>
    ''' Uses the sqloledb OLE DB provider with its own connection string, built from ログイン_コンピュータ名
    ''' without fallback and from the dbName argument.
    ''' </summary>
    Private Function fDB_GetTableList(ByVal dbName As String) As List(Of String)
        Dim TBLlist As New List(Of String)
        Dim ユーザー As String
        Dim stCon As String

        ユーザー = ログイン_コンピュータ名
        stCon = String.Format("provider=sqloledb.1;data source={0}\{1};initial catalog={2};user id=sa;password={3};", ユーザー, instance, dbName, xConst.DB_PASSWORD)
        Try
            Using sqlCon As New System.Data.OleDb.OleDbConnection(stCon)

                sqlCon.Open()

                ' Restricts the schema rowset to base tables. In the OLE DB Tables rowset, index 2
                ' is TABLE_NAME.
                Dim ScemaDt As DataTable = sqlCon.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, {Nothing, Nothing, Nothing, "TABLE"})

                For Each R As DataRow In ScemaDt.Rows
                    If "SYSDIAGRAMS" = R(2).ToString.ToUpper Then
                        Continue For
                    End If

                    ' Names are stored upper-cased, so the K_管理情報 check below matches whatever
                    ' case the server returns for its prefix.
                    TBLlist.Add(R(2).ToString.ToUpper)

                Next
            End Using

            If 0 < TBLlist.Count Then
                Dim sArray() As String = TBLlist.ToArray
                System.Array.Sort(sArray)
                TBLlist = sArray.ToList

                For Each TblNm As String In TBLlist
                    If TblNm = "K_管理情報" Then
                        ' The loop exits right after changing the list, so the enumerator never
                        ' advances over the modified collection. The result is the sorted names
                        ' with K_管理情報 first.
                        TBLlist.Remove(TblNm)
                        TBLlist.Insert(0, TblNm)
                        Exit For
                    End If
                Next

            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCr + vbCr + fDB_errConString(stCon), MsgBoxStyle.Critical)
        End Try

        Return TBLlist

    End Function

    ''' <summary>
    ''' The catalog comes from fDB_GetConnectionString, that is, the selected database or the
    ''' configured default. Top(1) * is read only to obtain the column names in table order.
    ''' </summary>
    Private Function fDB_GetColumnList(ByVal dbName As String, ByVal tblName As String) As List(Of String)
        Dim columnList As New List(Of String)
        Using New cWaitカーソル(Me, True)
            Dim stCon As String = fDB_GetConnectionString("", "", False)

            Try
                Using sqlCon As New SqlConnection(stCon)
                    sqlCon.Open()

                    Try
                        Using da As New SqlDataAdapter("Select Top(1) * From [" & Replace(tblName, "]", "]]") & "]", sqlCon)
                            Dim ds As New DataSet
                            da.Fill(ds, "K_TBL")

                            Dim dataコントロール幅 As Integer
                            ' Gives 150 per column. With 500 columns that is 75000, which exceeds
                            ' 65535 and leads to Fix(65535/500) = 131.
                            dataコントロール幅 = 150.0 * ds.Tables(0).Columns.Count
                            If 65535 < dataコントロール幅 Then
                                dataコントロール幅 = Fix(65535 / ds.Tables(0).Columns.Count)

                                For Each col As DataGridViewColumn In view検索条件.Columns
                                    col.Width = dataコントロール幅 / 2
                                Next
                            End If

                            ' Every search-grid column ends at width 50, whatever the adjustment
                            ' above set.
                            For Each col As DataGridViewColumn In view検索条件.Columns
                                col.Width = 50
                            Next
                            For i As Integer = 0 To ds.Tables(0).Columns.Count - 1
                                columnList.Add(ds.Tables(0).Columns(i).ColumnName)
                            Next
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical)
                    End Try
                End Using
            Catch ex As Exception
                MsgBox(ex.Message + vbCr + vbCr + fDB_errConString(stCon), MsgBoxStyle.Critical)
            End Try
        End Using
        Return columnList
    End Function

    ''' <summary>
    ''' Runs one statement inside a transaction, committing on success and rolling back on a command
    ''' error. A count of 0 becomes 1 so callers see success, but a negative count from
    ''' ExecuteNonQuery is returned unchanged.
    ''' </summary>
    Private Function fDB_ExecCmd(ByVal sqlStateMent As String, Optional ByVal IsContinue As Boolean = False) As Integer
        Dim iレコード数 As Integer = 0
        Using New cWaitカーソル(Me, True)

            Dim stCon As String = fDB_GetConnectionString("", "", False)
            Try

                Using sqlCon As New SqlClient.SqlConnection(stCon)
                    sqlCon.Open()

                    Dim sqlTran As SqlClient.SqlTransaction = sqlCon.BeginTransaction()
                    Using Sqlcmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlStateMent, sqlCon, sqlTran)

                        Try
                            iレコード数 = Sqlcmd.ExecuteNonQuery
                            sqlTran.Commit()
                            If 0 = iレコード数 Then iレコード数 = 1
                        Catch ex As Exception
                            sqlTran.Rollback()
                            iレコード数 = エラー番号_ExecCommand
                            MsgBox(ex.Message & vbCr + vbCr + sqlStateMent, MsgBoxStyle.Critical)
                        End Try
                    End Using
                End Using

            Catch ex As Exception
                'ネットワーク接続
                If 0 < InStr(ex.Message, "ネットワーク接続") Then
                    ' Errors mentioning a network connection show the masked connection string;
                    ' all other errors show the statement.
                    MsgBox(ex.Message & vbCr + vbCr + fDB_errConString(stCon), MsgBoxStyle.Critical)
                Else
                    MsgBox(ex.Message & vbCr + vbCr + sqlStateMent, MsgBoxStyle.Critical)
                End If
                ' The outer Catch also covers failures in Open and BeginTransaction.
                iレコード数 = エラー番号_ExecCommand
            End Try
        End Using
        Return iレコード数

    End Function

    'デフォルト値は(SETデフォルトしない)
    Private Function fDB_ExecCmd_トランザクションなし(ByVal sqlStatement As String) As Integer
        ' Same as fDB_ExecCmd but without a transaction, so each statement commits on its own. Any
        ' count of 0 or below, including -1 for DDL, becomes 1.
        Dim iレコード数 As Integer = 0
        Using New cWaitカーソル(Me, True)

            Dim stCon As String = fDB_GetConnectionString("", "", False)
            Try

                Using sqlCon As New SqlClient.SqlConnection(stCon)
                    sqlCon.Open()

                    Using Sqlcmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlStatement, sqlCon)

                        Try
                            iレコード数 = Sqlcmd.ExecuteNonQuery
                            If 0 >= iレコード数 Then iレコード数 = 1
                        Catch ex As Exception

                            iレコード数 = エラー番号_ExecCommand
                            MsgBox(ex.Message & vbCr + vbCr + sqlStatement, MsgBoxStyle.Critical)
                        End Try
                    End Using
                End Using
            Catch ex As Exception
                'ネットワーク接続
                If 0 < InStr(ex.Message, "ネットワーク接続") Then
                    MsgBox(ex.Message & vbCr + vbCr + fDB_errConString(stCon), MsgBoxStyle.Critical)
                Else
                    MsgBox(ex.Message & vbCr + vbCr + sqlStatement, MsgBoxStyle.Critical)
                End If
                iレコード数 = エラー番号_ExecCommand
            End Try
        End Using

        Return iレコード数

    End Function

    'デフォルト値は(SETデフォルトしない)
    Private Function fDB_ExecCmd_アタッチデタッチ専用(ByVal sqlStatement As String) As Integer
        Dim iレコード数 = 0
        Using New cWaitカーソル(Me, True)

            ' Used by detach and drop. The connection omits Initial Catalog.
            Dim stCon As String = fDB_GetConnectionString("", "", True)
            Try

                Using sqlCon As New SqlClient.SqlConnection(stCon)
                    sqlCon.Open()

                    Using Sqlcmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlStatement, sqlCon)

                        Try
                            iレコード数 = Sqlcmd.ExecuteNonQuery
                            If 0 >= iレコード数 Then iレコード数 = 1
                        Catch ex As Exception

                            iレコード数 = エラー番号_ExecCommand
                            MsgBox(ex.Message & vbCr + vbCr + sqlStatement, MsgBoxStyle.Critical)
                        End Try
                    End Using
                End Using
            Catch ex As Exception
                'ネットワーク接続
                If 0 < InStr(ex.Message, "ネットワーク接続") Then
                    MsgBox(ex.Message & vbCr + vbCr + fDB_errConString(stCon), MsgBoxStyle.Critical)
                Else
                    MsgBox(ex.Message & vbCr + vbCr + sqlStatement, MsgBoxStyle.Critical)
                End If
                iレコード数 = エラー番号_ExecCommand

            End Try

        End Using

        Return iレコード数

    End Function

    ''' <summary>
    ''' Only the exact fragment password=…; that the builders write is replaced, so …;user
    ''' id=sa;password=X; becomes …;user id=sa;&lt;pass&gt;.
    ''' </summary>
    Private Function fDB_errConString(ByVal conStr As String) As String
        Return Replace(conStr, "password=" & xConst.DB_PASSWORD & ";", "<pass>")
    End Function

    ''' <summary>
    ''' Bound to the double-click event. It scrolls the result grid to the column named in the
    ''' clicked row's column-0 cell. Prefixing "" turns a Nothing value into an empty string, and
    ''' nothing happens unless the result grid is visible and has a row.
    ''' </summary>
    Private Sub view検索条件_RowHeaderClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles view検索条件.RowHeaderMouseDoubleClick
        '2017/09
        If view結果表示.Visible Then
            If 1 <= view結果表示.Rows.Count Then
                ' The result grid column is found by the name shown in the row.
                Dim 列名 As String = "" & view検索条件.Rows(e.RowIndex).Cells(0).Value
                If view結果表示.Columns.Contains(列名) Then view結果表示.FirstDisplayedScrollingColumnIndex = view結果表示.Columns(列名).Index
            End If
        End If
    End Sub
End Class
