' Pulls holiday master rows changed after a given AssignPro upload time and returns them as JSON.
' It follows the same path as the other data classes: filtered query, one new instance per row
' with dates formatted as strings, the shared upload time and cloud code copied on, wrapping under
' "value", and then DecodeCharForJson.
Imports FirstCareV5
Imports log4net

Public Class cデータ_アサインPro_登録情報_祝祭日
    Inherits cデータ_アサインPro_基本

    Public ログ更新情報 As String
    Public 年月日 As String
    Public コメント As String
    Public 更新ユーザー情報 As String

    Protected Overrides Function GetDBtoJson(アサインPro_アップロード日時 As String) As String

        ' Reads the holiday table filtered by record update time, with single quotes in the
        ' argument doubled.
        Dim strSQL As String = $"select * from M_登録情報_祝祭日 where [レコード更新情報] > '{Replace(アサインPro_アップロード日時, "'", "''")}'"
        Dim adoObj As New FCLib.cAdo(True)
        adoObj.GetRs(strSQL)

        Dim dataList As New List(Of cデータ_アサインPro_登録情報_祝祭日)
        Dim itemCount As Integer
        Dim data As cデータ_アサインPro_登録情報_祝祭日

        With adoObj
            Do Until .EOF

                data = New cデータ_アサインPro_登録情報_祝祭日
                data.ログ更新情報 = .GetString("ログ更新情報")
                data.レコード削除情報 = If(.GetDate("レコード削除情報") <> Nothing, .GetDate("レコード削除情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
                data.レコード更新情報 = If(.GetDate("レコード更新情報") <> Nothing, .GetDate("レコード更新情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
                ' The holiday itself is sent as a date only, "yyyy-MM-dd", while the record times
                ' keep the clock part.
                data.年月日 = If(.GetDate("年月日") <> Nothing, .GetDate("年月日").ToString("yyyy-MM-dd"), Nothing)
                data.コメント = .GetString("コメント")
                data.更新ユーザー情報 = .GetString("更新ユーザー情報")
                data.レコード作成情報 = If(.GetDate("レコード作成情報") <> Nothing, .GetDate("レコード作成情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)


                data.アップロード日時 = アップロード日時
                data.クラウドコード = クラウドコード
                itemCount += 1
                dataList.Add(data)

                .MoveNext()
            Loop
        End With

        ' DeleteExtraItem is not used, so the creation, update and deletion times all stay in the
        ' output.
        Dim jsonString As String = Newtonsoft.Json.JsonConvert.SerializeObject(SetJsonTop(dataList))
        Return DecodeCharForJson(jsonString)
    End Function

    Public Function Get登録情報_祝祭日(アサインPro_アップロード日時 As String) As String
        Return GetDBtoJson(アサインPro_アップロード日時)
    End Function

End Class
