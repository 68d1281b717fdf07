' Pulls caution-note rows for service users that changed after a given upload time and returns
' them as one JSON text for AssignPro. The public getter runs the override, which reads each row
' through FCLib.cAdo into a new instance of this class. Dates become "yyyy-MM-dd HH:mm:ss" strings
' and the base stamp and cloud code are copied onto each row. The list is then wrapped under
' "value", serialized and passed through the base DecodeCharForJson.
Imports FirstCareV5
Imports log4net

Public Class cデータ_アサインPro_利用者情報_注意事項
    Inherits cデータ_アサインPro_基本

    Public 更新ユーザー情報 As String
    Public 姓名 As String
    Public FK_利用者 As String
    Public 年月日 As String
    Public Seq番号 As Integer?
    Public 分類 As String
    Public 報告者 As String
    Public 区分 As String
    Public 内容 As String
    Public 更新キー As String

    Protected Overrides Function GetDBtoJson(アサインPro_アップロード日時 As String) As String
        ' Only rows whose record update time is later than the given upload time are read; single
        ' quotes in the argument are doubled so it stays one SQL string literal.
        Dim strSQL As String = $"select * from T_利用者情報_注意事項 where [レコード更新情報] > '{Replace(アサインPro_アップロード日時, "'", "''")}'"
        Dim adoObj As New FCLib.cAdo(True)
        adoObj.GetRs(strSQL)

        Dim dataList As New List(Of cデータ_アサインPro_利用者情報_注意事項)
        Dim itemCount As Integer
        Dim data As cデータ_アサインPro_利用者情報_注意事項

        With adoObj
            Do Until .EOF

                data = New cデータ_アサインPro_利用者情報_注意事項
                data.更新ユーザー情報 = .GetString("更新ユーザー情報")
                data.姓名 = .GetString("姓名")
                data.FK_利用者 = .GetString("FK_利用者")
                ' Comparing a Date with Nothing in VB compares it with Date.MinValue, so a default
                ' date becomes Nothing here rather than "0001-01-01 00:00:00".
                data.年月日 = If(.GetDate("年月日") <> Nothing, .GetDate("年月日").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
                ' The base helper is used so that a NULL sequence number stays Nothing instead of
                ' 0.
                data.Seq番号 = Me.GetNullableOfInt(adoObj, "Seq番号")
                data.分類 = .GetString("分類")
                data.報告者 = .GetString("報告者")
                data.区分 = .GetString("区分")
                data.内容 = .GetString("内容")
                data.更新キー = .GetString("更新キー")
                data.レコード削除情報 = If(.GetDate("レコード削除情報") <> Nothing, .GetDate("レコード削除情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
                data.レコード更新情報 = If(.GetDate("レコード更新情報") <> Nothing, .GetDate("レコード更新情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
                data.レコード作成情報 = If(.GetDate("レコード作成情報") <> Nothing, .GetDate("レコード作成情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)

                ' Copying this instance's values gives every row from one call the same upload
                ' time, not the moment each row object was built.
                data.アップロード日時 = アップロード日時
                data.クラウドコード = クラウドコード
                itemCount += 1
                dataList.Add(data)

                .MoveNext()
            Loop
        End With

        ' Rows are serialized whole, keeping the three record time fields, because DeleteExtraItem
        ' is not applied here.
        Dim jsonString As String = Newtonsoft.Json.JsonConvert.SerializeObject(SetJsonTop(dataList))
        Return DecodeCharForJson(jsonString)
    End Function

    Public Function Get利用者情報_注意事項(アサインPro_アップロード日時 As String) As String
        Return GetDBtoJson(アサインPro_アップロード日時)
    End Function

End Class
