Imports System.Data.SqlClient

''' <summary>
''' A row of K_あずけてねっと_ログ: one per backup run, with its cloud flag (uploading, success, failure).
''' </summary>
Friend Class KAzuketeLog
    Public Const CloudFlagUploading As String = "1"
    Public Const CloudFlagSuccess As String = "2"
    Public Const CloudFlagFailure As String = "9"
End Class

Partial Friend Class KAzuketeLogDao

    Public Sub New(factory As FcBackup.ConnectionFactory)
        MyBase.New(factory)
    End Sub

    ''' <summary>
    ''' Uploading starts a new row of this run; success or failure closes the newest row.
    ''' </summary>
    Public Sub SetCloudFlag(flag As String)
        Dim now = DateTime.Now
        If flag = KAzuketeLog.CloudFlagUploading Then
            ExecuteNonQueryWith(PropIni.MSEE_DbName,
                "INSERT INTO [" & TableNameOfKAzuketeLog & "] ([レコード作成情報], [レコード更新情報], [更新ユーザー情報], [開始日時], [クラウドフラグ]) VALUES (@p0, @p0, @p1, @p0, @p2)",
                now, GetUserName(), flag)
        Else
            ExecuteNonQueryWith(PropIni.MSEE_DbName,
                "UPDATE [" & TableNameOfKAzuketeLog & "] SET [レコード更新情報] = @p0, [終了日時] = @p0, [クラウドフラグ] = @p1 " &
                "WHERE [開始日時] = (SELECT MAX([開始日時]) FROM [" & TableNameOfKAzuketeLog & "])",
                now, flag)
        End If
    End Sub

    ''' <summary>Drops the rows of the years before the one before <paramref name="year"/> (two years are kept).</summary>
    Public Sub DeleteByYear(year As Integer)
        ExecuteNonQueryWith(PropIni.MSEE_DbName,
            "DELETE FROM [" & TableNameOfKAzuketeLog & "] WHERE YEAR([開始日時]) < @p0", year - 1)
    End Sub

    ''' <summary>Drops the rows of the oldest month once the log spans more than twelve months.</summary>
    Public Sub DeleteOldestMonth()
        ExecuteNonQueryWith(PropIni.MSEE_DbName,
            "DELETE FROM [" & TableNameOfKAzuketeLog & "] WHERE CONVERT(varchar(7), [開始日時], 111) = " &
            "(SELECT MIN(CONVERT(varchar(7), [開始日時], 111)) FROM [" & TableNameOfKAzuketeLog & "]) " &
            "AND (SELECT COUNT(DISTINCT CONVERT(varchar(7), [開始日時], 111)) FROM [" & TableNameOfKAzuketeLog & "]) > 12")
    End Sub
End Class
