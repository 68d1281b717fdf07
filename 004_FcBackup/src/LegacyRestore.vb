Imports System.IO
Imports FCLib
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' 旧形式 (.TB_) のバックアップから復旧する。LegacyBackup の逆: 書庫を展開し、テーブルごとの .TBL
''' (1 行目が列名、以降が CSV の行) をテーブルに戻す。
''' </summary>
Friend Class LegacyRestore
    Friend Overridable Property LoggerHelper As LoggerHelper = LoggerHelper.Instance

    Private Shared ReadOnly authFieldNames_ As String() = {FCLibAccess.認証番号フィールド名, "HA_認証番号", "インストール日時", "初期インストール日時", "解約コード", "解約用新規インストール日時"}
    Private ReadOnly keepDbAuth_ As Boolean

    Public Sub New(serverName As String, instanceName As String, databaseName As String, keepDbAuth As Boolean)
        ' As LegacyBackup does: every open ADO object is closed so FCLib's connections go to this database.
        Call fc._AdoObj_CloseAll()
        PropRes.SQL_ServerName = serverName
        PropRes.SQL_Instance = instanceName
        PropRes.SQL_DbName = databaseName
        keepDbAuth_ = keepDbAuth
    End Sub

    Public Sub DoExtRestore(backupFullPath As String, lblMsg As Label, pbar進行状況 As ProgressBar, domainInvoker As IRestoreDomainInvoker)
        LoggerHelper.WriteInfo("旧形式のバックアップから復旧します。")
        Dim restoreDir As String = Path.Combine(fc.aシステム関係.実行時のEXEパス(), "Restore")
        If Directory.Exists(restoreDir) Then Directory.Delete(restoreDir, True)
        Directory.CreateDirectory(restoreDir)
        ShowMessage(lblMsg, "ファイルを展開しています...")
        Call New FastZip().ExtractZip(backupFullPath, restoreDir, Nothing)

        ' The licence fields of the database being replaced.
        Dim original As New Dictionary(Of String, String)
        For Each row As cAdo In New SelectAll("K_管理情報", "", "", Nothing)
            For Each fieldName In authFieldNames_
                original(fieldName) = row.GetString(fieldName)
            Next
            Exit For
        Next

        Dim tableFiles = Directory.GetFiles(restoreDir, "*.TBL")
        If pbar進行状況 IsNot Nothing Then
            pbar進行状況.Maximum = tableFiles.Length
            pbar進行状況.Value = 0
        End If
        For Each tableFile In tableFiles
            Dim tableName = Path.GetFileNameWithoutExtension(tableFile)
            ShowMessage(lblMsg, String.Format("{0}を復旧しています...", tableName))
            domainInvoker.ReCreateTable(tableName)
            LoadTable(tableName, tableFile)
            If pbar進行状況 IsNot Nothing Then pbar進行状況.Value += 1
        Next

        ' 認証項目: データベース側を残す指定、またはバックアップに認証番号が無ければ元の値に戻す
        For Each row As cAdo In New SelectUpdate("K_管理情報", "", Nothing)
            If keepDbAuth_ OrElse row.GetString(FCLibAccess.認証番号フィールド名) = "" Then
                For Each fieldName In original.Keys
                    row.SetString(fieldName, original(fieldName))
                Next
            End If
            Exit For
        Next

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

    ''' <summary>
    ''' Puts the rows of one .TBL file (column names first, as cCsvFile.WriteAll_NoBuffering writes it) into its emptied table.
    ''' </summary>
    Private Shared Sub LoadTable(tableName As String, tableFile As String)
        Dim rows As List(Of List(Of String)) = Nothing
        If Not cCsvFile.ReadAll(tableFile, rows, True) OrElse rows.Count = 0 Then Return
        Dim columns = rows(0).ToArray()
        Dim ado As New cAdo(False)
        Try
            Dim binary = cCsvFile.BinaryColumns(ado, tableName, columns)
            ado.ExeCmd_Truncate(tableName)
            ado.GetRs_Update(tableName, "1 = 0")
            For Each values In rows.Skip(1)
                ado.Append()
                For i = 0 To Math.Min(columns.Length, values.Count) - 1
                    If binary.Contains(columns(i)) Then
                        ado.SetBytes(columns(i), If(values(i) = "", Nothing, Convert.FromBase64String(values(i))))
                    Else
                        ado.SetString(columns(i), values(i))
                    End If
                Next
            Next
            ado.Update()
        Finally
            ado.Close()
        End Try
    End Sub

    Private Shared Sub ShowMessage(lblMsg As Label, message As String)
        If lblMsg Is Nothing Then Return
        lblMsg.Text = message
        lblMsg.Refresh()
        fc._DoEvents()
    End Sub
End Class
