' Saves meal and fluid intake records from 食事水分記録リスト into T_日常業務_食事摂取記録, one row per AP_更新キー.
' Save食事水分記録リストToDB runs SaveListToDB on the inherited AdoObj_Upd. For each item it counts rows
' with the key, opens them with the same filter, appends when the count is zero and then sets
' meal, snack and other-fluid columns before Update.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc

Public Class cデータ_アサインPro_記録データ_食事水分記録
    Inherits cデータ_アサインPro_基本

    Public UNIQ_KEY As String
    Public SERVICE_CODE As String
    Public USER_CODE As String
    Public USER_NAME As String
    Public RECORD_DATE As System.Nullable(Of Date)
    Public RECORD_DATETIME As System.Nullable(Of Date)
    Public CLASSIFICATION As String
    Public STAPLE_FOOD As String
    Public ADDITIONAL_FOOD As String
    Public SOUP As String
    Public TEA As String
    Public SNACK As String
    Public DRINK As String
    Public GETTING_AT_TIME As System.Nullable(Of Date)
    Public MOISTURE As String
    Public MOISTURE_CONTENT As String
    Public NOTES As String
    Public STAFF_CODE As String
    Public STAFF_NAME As String
    Public DELETED_DATE As String

    ''' <summary>
    ''' Items to write; filled by a caller before Save食事水分記録リストToDB is called.
    ''' </summary>
    Public 食事水分記録リスト As New List(Of cデータ_アサインPro_記録データ_食事水分記録)

    Protected Overrides Sub SaveListToDB()

        Dim 件数 As Integer = 0

        With AdoObj_Upd

            For Each model As cデータ_アサインPro_記録データ_食事水分記録 In 食事水分記録リスト

                件数 = .GetRs_SelectCount("T_日常業務_食事摂取記録", String.Format("[AP_更新キー] = '{0}'", Replace(model.UNIQ_KEY, "'", "''")), "", False)

                .GetRs_Update("T_日常業務_食事摂取記録", String.Format("[AP_更新キー] = '{0}'", Replace(model.UNIQ_KEY, "'", "''")))

                ' Zero matches means a new key, so a row is appended; a known key has its opened
                ' row overwritten in place.
                If 件数 = 0 Then
                    .Append()
                End If

                .SetString("AP_更新キー", model.UNIQ_KEY)
                .SetString("設定画面ID", "9")
                .SetString("サービス種類", model.SERVICE_CODE)
                .SetString("FK_利用者", model.USER_CODE)
                ' This table takes the user's name in 利用者名, where the other record tables use 氏名.
                .SetString("利用者名", model.USER_NAME)
                ' Three nullable dates are written here and below; any that is empty reaches
                ' SetDate as Date.MinValue through Convert.ToDateTime.
                .SetDate("対象年月日", Convert.ToDateTime(model.RECORD_DATE))
                .SetDate("食事摂取_時刻", Convert.ToDateTime(model.RECORD_DATETIME))
                .SetString("食事摂取_区分", model.CLASSIFICATION)
                ' Meal columns come from STAPLE_FOOD, ADDITIONAL_FOOD, SOUP and TEA, snack columns
                ' from SNACK and DRINK, each passed as the string received.
                .SetString("食事_主食", model.STAPLE_FOOD)
                .SetString("食事_副食", model.ADDITIONAL_FOOD)
                .SetString("食事_汁物", model.SOUP)
                .SetString("食事_お茶類", model.TEA)
                .SetString("おやつ_おやつ", model.SNACK)
                .SetString("おやつ_飲み物", model.DRINK)
                ' The other-fluid time is stored separately from the meal time in RECORD_DATETIME.
                .SetDate("その他水分摂取_時刻", Convert.ToDateTime(model.GETTING_AT_TIME))
                .SetString("その他水分摂取_水分", model.MOISTURE)
                .SetString("その他水分摂取_内容", model.MOISTURE_CONTENT)
                .SetString("メモ", model.NOTES)
                .SetString("職員コード", model.STAFF_CODE)
                .SetString("職員名", model.STAFF_NAME)
                .SetString("レコード削除情報", model.DELETED_DATE)

                .Update()
            Next

        End With

    End Sub

    Public Sub Save食事水分記録リストToDB()
        SaveListToDB()
    End Sub

End Class
