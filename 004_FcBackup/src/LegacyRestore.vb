Imports System.Data.SqlClient
Imports System.IO
Imports FCLib
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' 旧形式 (.TB_) のバックアップから復旧する。LegacyBackup の逆: 書庫を展開し、テーブルごとの .TBL
''' (1 行目が列名、以降が CSV の行) をテーブルに戻す。
''' </summary>
Friend Class LegacyRestore
    Friend Overridable Property LoggerHelper As LoggerHelper = LoggerHelper.Instance

    Private ReadOnly connectionFactory_ As ConnectionFactory
    Private ReadOnly databaseName_ As String
    Private ReadOnly keepDbAuth_ As Boolean

    Public Sub New(serverName As String, instanceName As String, databaseName As String, keepDbAuth As Boolean)
        Call fc._AdoObj_CloseAll()
        PropRes.SQL_ServerName = serverName
        PropRes.SQL_Instance = instanceName
        PropRes.SQL_DbName = databaseName
        connectionFactory_ = New ConnectionFactory(serverName, instanceName)
        databaseName_ = databaseName
        keepDbAuth_ = keepDbAuth
    End Sub

    Public Sub DoExtRestore(backupFullPath As String, lblMsg As Label, pbar進行状況 As ProgressBar, domainInvoker As IRestoreDomainInvoker)
        LoggerHelper.WriteInfo("旧形式のバックアップから復旧します。")
        Dim restoreDir As String = Path.Combine(fc.aシステム関係.実行時のEXEパス(), "Restore")
        If Directory.Exists(restoreDir) Then Directory.Delete(restoreDir, True)
        Directory.CreateDirectory(restoreDir)
        ShowMessage(lblMsg, "ファイルを展開しています...")
        Call New FastZip().ExtractZip(backupFullPath, restoreDir, Nothing)

        Dim kanriDao As New KKanriDao(connectionFactory_)
        Dim originalRow = kanriDao.GetRow(databaseName_)

        Dim tableFiles = Directory.GetFiles(restoreDir, "*.TBL")
        If pbar進行状況 IsNot Nothing Then
            pbar進行状況.Maximum = tableFiles.Length
            pbar進行状況.Value = 0
        End If
        domainInvoker._AdoObj_CloseAll()
        For Each tableFile In tableFiles
            Dim tableName = Path.GetFileNameWithoutExtension(tableFile)
            ShowMessage(lblMsg, String.Format("{0}を復旧しています...", tableName))
            domainInvoker.ReCreateTable(tableName)
            LoadTable(tableName, tableFile)
            If pbar進行状況 IsNot Nothing Then pbar進行状況.Value += 1
        Next

        ' 認証項目: バックアップに認証番号が無い、またはデータベース側を残す指定なら元の値に戻す
        Dim row = kanriDao.GetRow(databaseName_)
        If keepDbAuth_ OrElse String.IsNullOrEmpty(row.Field(Of String)(FCLibAccess.認証番号フィールド名)) Then
            For Each fieldName In {FCLibAccess.認証番号フィールド名, "HA_認証番号", "インストール日時", "初期インストール日時", "解約コード", "解約用新規インストール日時"}
                row(fieldName) = originalRow(fieldName)
            Next
            kanriDao.UpdateTable(databaseName_, row.Table)
        End If

        ShowMessage(lblMsg, "データを更新しています...")
        domainInvoker.Clear共通情報()
        domainInvoker.MakeSchemaList(True)
        domainInvoker.Is強制DBカラム更新チェック = True
        domainInvoker.DoMaintenance(lblMsg, pbar進行状況)
        domainInvoker.Clear体験版IfCheck認証番号妥当()
        domainInvoker.ReloadCashData(True)
        Directory.Delete(restoreDir, True)
        LoggerHelper.WriteInfo("旧形式のバックアップから復旧しました。")
    End Sub

    Private Sub LoadTable(tableName As String, tableFile As String)
        Dim lines = File.ReadAllLines(tableFile, Text.Encoding.Default)
        If lines.Length = 0 Then Return
        Dim columns = SplitCsvLine(lines(0))
        Dim sql = String.Format("INSERT INTO [{0}] ({1}) VALUES ({2})", tableName.Replace("]", "]]"),
                                String.Join(",", columns.Select(Function(c) "[" & c.Replace("]", "]]") & "]")),
                                String.Join(",", columns.Select(Function(c, i) "@p" & i)))
        Using connection = connectionFactory_.Create(databaseName_)
            connection.Open()
            Using transaction = connection.BeginTransaction()
                For Each line In lines.Skip(1)
                    If line.Length = 0 Then Continue For
                    Dim values = SplitCsvLine(line)
                    Using command As New SqlCommand(sql, connection, transaction)
                        For i = 0 To columns.Length - 1
                            command.Parameters.AddWithValue("@p" & i, If(i < values.Length AndAlso values(i).Length > 0, CObj(values(i)), DBNull.Value))
                        Next
                        command.ExecuteNonQuery()
                    End Using
                Next
                transaction.Commit()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' カンマ区切りの 1 行を分ける。値は "" で囲まれていてよく、その中の "" は " を表す。
    ''' </summary>
    Friend Shared Function SplitCsvLine(line As String) As String()
        Dim values As New List(Of String)
        Dim current As New Text.StringBuilder
        Dim quoted = False
        For i = 0 To line.Length - 1
            Dim c = line(i)
            If quoted Then
                If c = """"c AndAlso i + 1 < line.Length AndAlso line(i + 1) = """"c Then
                    current.Append(c) : i += 1
                ElseIf c = """"c Then
                    quoted = False
                Else
                    current.Append(c)
                End If
            ElseIf c = """"c Then
                quoted = True
            ElseIf c = ","c Then
                values.Add(current.ToString()) : current.Clear()
            Else
                current.Append(c)
            End If
        Next
        values.Add(current.ToString())
        Return values.ToArray()
    End Function

    Private Shared Sub ShowMessage(lblMsg As Label, message As String)
        If lblMsg Is Nothing Then Return
        lblMsg.Text = message
        lblMsg.Refresh()
        fc._DoEvents()
    End Sub
End Class
