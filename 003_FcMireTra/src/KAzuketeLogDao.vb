' Writes one row to the log table with a run's start time, end time, exit code and error text. The
' audit columns get a timestamp from DaoBase.GetTimestamp, a new GUID as the update key and the
' current user name.
Imports System.Text
Imports FcMireTra.My.Resources

Partial Friend Class KAzuketeLogDao
    Inherits DaoBase

    Public Async Function ExecuteInsertAsync(databaseName As String, recentStartDateTime As Date, endDateTime As Date, lastExitCode As Integer, lastErrorContents As String) As Task
        ' One timestamp is reused for both the update and creation columns, so a new row shows
        ' identical values in them.
        Dim modifyTime = DaoBase.GetTimestamp
        Dim query As New StringBuilder

        query.AppendLine("INSERT INTO")
        query.AppendFormat("  [{0}]", TableNameOfKAzuketeLog).AppendLine()
        query.AppendLine("(")
        query.AppendLine("  [レコード削除情報], ")
        query.AppendLine("  [レコード更新情報], ")
        query.AppendLine("  [更新キー], ")
        query.AppendLine("  [更新ユーザー情報], ")
        query.AppendLine("  [レコード作成情報], ")
        query.AppendLine("  [開始日時], ")
        query.AppendLine("  [終了日時], ")
        query.AppendLine("  [終了コード], ")
        query.AppendLine("  [エラー内容]")
        query.AppendLine(") ")
        query.AppendLine("VALUES")
        query.AppendLine("(")
        query.AppendLine("  NULL, ")
        query.AppendFormat("  {0}, ", SqlString(modifyTime)).AppendLine()
        query.AppendFormat("  {0}, ", SqlString(Guid.NewGuid.ToString)).AppendLine()
        query.AppendFormat("  {0}, ", SqlString(GetUserName)).AppendLine()
        query.AppendFormat("  {0}, ", SqlString(modifyTime)).AppendLine()
        query.AppendFormat("  {0}, ", SqlDateTime(recentStartDateTime)).AppendLine()
        query.AppendFormat("  {0}, ", SqlDateTime(endDateTime)).AppendLine()
        ' The exit code goes in as a bare numeric literal, while the other values pass through
        ' SqlString or SqlDateTime.
        query.AppendFormat("  {0}, ", lastExitCode).AppendLine()
        query.AppendFormat("  {0}", SqlString(lastErrorContents)).AppendLine()
        query.AppendLine(")")

        Await ExecuteNonQueryAsync(databaseName, query.ToString).ConfigureAwait(False)
    End Function
End Class
