' Writes bathing records from 入浴記録リスト into T_日常業務_入浴記録, inserting or overwriting one row per item
' matched by AP_更新キー. Save入浴記録リストToDB is the public entry point and runs SaveListToDB on the
' inherited AdoObj_Upd. Each item is counted by key, opened with the same filter, appended only
' when the count is zero, then has its columns set and is updated.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc

Public Class cデータ_アサインPro_記録データ_入浴記録
    Inherits cデータ_アサインPro_基本

    Public UNIQ_KEY As String
    Public SERVICE_CODE As String
    Public USER_CODE As String
    Public USER_NAME As String
    Public RECORD_DATE As System.Nullable(Of Date)
    Public TIME_ZONE_TYPE As String
    Public BATH_AT_TIME As System.Nullable(Of Date)
    Public BATH_METHOD As String
    Public CARRY_OUT_FLG As String
    Public NOTES As String
    Public STAFF_CODE As String
    Public STAFF_NAME As String
    Public DELETED_DATE As String

    ''' <summary>
    ''' Items to save; a caller fills this list on one instance before calling Save入浴記録リストToDB.
    ''' </summary>
    Public 入浴記録リスト As New List(Of cデータ_アサインPro_記録データ_入浴記録)

    Protected Overrides Sub SaveListToDB()

        Dim 件数 As Integer = 0

        With AdoObj_Upd

            For Each model As cデータ_アサインPro_記録データ_入浴記録 In 入浴記録リスト

                件数 = .GetRs_SelectCount("T_日常業務_入浴記録", String.Format("[AP_更新キー] = '{0}'", Replace(model.UNIQ_KEY, "'", "''")), "", False)

                .GetRs_Update("T_日常業務_入浴記録", String.Format("[AP_更新キー] = '{0}'", Replace(model.UNIQ_KEY, "'", "''")))

                ' Append only for a new key, so a repeated upload with an existing key rewrites
                ' that row instead of adding another.
                If 件数 = 0 Then
                    .Append()
                End If

                .SetString("AP_更新キー", model.UNIQ_KEY)
                .SetString("設定画面ID", "9")
                .SetString("サービス種類", model.SERVICE_CODE)
                .SetString("FK_利用者", model.USER_CODE)
                .SetString("氏名", model.USER_NAME)
                ' RECORD_DATE and BATH_AT_TIME are nullable; when either is empty
                ' Convert.ToDateTime yields Date.MinValue for that column.
                .SetDate("対象年月日", Convert.ToDateTime(model.RECORD_DATE))
                .SetString("時間帯", model.TIME_ZONE_TYPE)
                .SetDate("入浴時刻", Convert.ToDateTime(model.BATH_AT_TIME))
                .SetString("入浴方法", model.BATH_METHOD)
                .SetString("入浴実施", model.CARRY_OUT_FLG)
                .SetString("メモ", model.NOTES)
                .SetString("職員コード", model.STAFF_CODE)
                .SetString("職員名", model.STAFF_NAME)
                .SetString("レコード削除情報", model.DELETED_DATE)

                .Update()
            Next

        End With

    End Sub

    Public Sub Save入浴記録リストToDB()
        SaveListToDB()
    End Sub

End Class
