' Reads every simple mail group row that has no deletion time and returns it as AssignPro JSON.
' The rows are filled from FCLib.cAdo with this instance's upload time and cloud code. They are
' then turned into JObjects with the record time fields removed, wrapped under "value" and passed
' through DecodeCharForJson.
Imports FirstCareV5
Imports log4net

Public Class cデータ_アサインPro_日常業務_簡易メールグループ
    Inherits cデータ_アサインPro_基本

    Public 有効フラグ As String
    Public グループ名 As String
    Public グループ名_カナ As String
    Public 職員コード As String
    Public 職員名 As String
    Public コメント As String
    Public 更新ユーザー情報 As String


    Protected Overrides Function GetDBtoJson() As String
        ' No time filter is applied, so every live group is sent on each call.
        Dim strSQL As String = $"select * from T_日常業務_簡易メールグループ where [レコード削除情報] Is Null"
        Dim adoObj As New FCLib.cAdo(True)
        adoObj.GetRs(strSQL)

        Dim dataList As New List(Of cデータ_アサインPro_日常業務_簡易メールグループ)
        Dim itemCount As Integer
        Dim data As cデータ_アサインPro_日常業務_簡易メールグループ

        With adoObj
            Do Until .EOF

                data = New cデータ_アサインPro_日常業務_簡易メールグループ
                data.有効フラグ = .GetString("有効フラグ")
                data.グループ名 = .GetString("グループ名")
                data.グループ名_カナ = .GetString("グループ名_カナ")
                data.職員コード = .GetString("職員コード")
                data.職員名 = .GetString("職員名")
                data.コメント = .GetString("コメント")
                data.更新ユーザー情報 = .GetString("更新ユーザー情報")
                data.アップロード日時 = アップロード日時
                data.クラウドコード = クラウドコード
                itemCount += 1
                dataList.Add(data)

                .MoveNext()
            Loop
        End With

        ' True also removes the deletion time; the query has already left out deleted rows.
        Dim retList As List(Of Newtonsoft.Json.Linq.JObject) = DeleteExtraItem(Of cデータ_アサインPro_日常業務_簡易メールグループ)(dataList, True)

        Dim jsonString As String = Newtonsoft.Json.JsonConvert.SerializeObject(SetJsonTop(retList))
        Return DecodeCharForJson(jsonString)
    End Function

    ''' <summary>
    ''' Public entry point that takes no arguments and runs the override above.
    ''' </summary>
    Public Function Get日常業務_簡易メールグループ() As String
        Return GetDBtoJson()
    End Function

End Class
