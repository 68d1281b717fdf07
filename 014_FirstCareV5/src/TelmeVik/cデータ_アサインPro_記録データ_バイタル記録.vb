' Writes vital-sign readings into T_日常業務_バイタル, one row per item in バイタル記録リスト, matched by AP_更新キー.
' A caller fills the list with instances of this same class and then calls Saveバイタル記録リストToDB,
' which runs the overridden SaveListToDB on the inherited AdoObj_Upd. For each item the code
' counts rows carrying the key, opens them with the same filter, appends a new row only when none
' existed, sets every column and updates.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc

Public Class cデータ_アサインPro_記録データ_バイタル記録
    Inherits cデータ_アサインPro_基本

    Public UNIQ_KEY As String
    Public SERVICE_CODE As String
    Public USER_CODE As String
    Public USER_NAME As String
    Public RECORD_DATETIME As System.Nullable(Of Date)
    Public PULSE As String
    Public RESPIRATION As String
    Public BLOOD_PRESSURE_HIGH As String
    Public BLOOD_PRESSURE_LOW As String
    Public BODY_TEMPERATURE_C As String
    Public OXYGEN_SATURATION As String
    Public BODY_WEIGHT As String
    Public NOTES As String
    Public STAFF_CODE As String
    Public STAFF_NAME As String
    Public DELETED_DATE As String

    ''' <summary>
    ''' Batch of records to save; only the items' fields are written, never the fields of the
    ''' instance that owns the list.
    ''' </summary>
    Public バイタル記録リスト As New List(Of cデータ_アサインPro_記録データ_バイタル記録)

    Protected Overrides Sub SaveListToDB()

        Dim 件数 As Integer = 0

        With AdoObj_Upd

            For Each model As cデータ_アサインPro_記録データ_バイタル記録 In バイタル記録リスト

                件数 = .GetRs_SelectCount("T_日常業務_バイタル", String.Format("[AP_更新キー] = '{0}'", Replace(model.UNIQ_KEY, "'", "''")), "", False)

                ' The count and the open use the same filter with single quotes doubled, so a key
                ' such as a'b appears as 'a''b' in both.
                .GetRs_Update("T_日常業務_バイタル", String.Format("[AP_更新キー] = '{0}'", Replace(model.UNIQ_KEY, "'", "''")))

                ' A zero count means no row has this key, so a new row is appended; otherwise the
                ' Set calls write onto the record set opened just above.
                If 件数 = 0 Then
                    .Append()
                End If

                .SetString("AP_更新キー", model.UNIQ_KEY)
                ' Rows saved through this path always get 設定画面ID "9".
                .SetString("設定画面ID", "9")
                .SetString("サービス種類", model.SERVICE_CODE)
                .SetString("FK_利用者", model.USER_CODE)
                .SetString("氏名", model.USER_NAME)
                ' An empty RECORD_DATETIME boxes to Nothing, for which Convert.ToDateTime returns
                ' Date.MinValue, so SetDate receives that value.
                .SetDate("記録日時", Convert.ToDateTime(model.RECORD_DATETIME))
                .SetString("脈拍", model.PULSE)
                .SetString("呼吸", model.RESPIRATION)
                .SetString("血圧_高", model.BLOOD_PRESSURE_HIGH)
                .SetString("血圧_低", model.BLOOD_PRESSURE_LOW)
                .SetString("体温", model.BODY_TEMPERATURE_C)
                .SetString("酸素", model.OXYGEN_SATURATION)
                .SetString("体重", model.BODY_WEIGHT)
                .SetString("コメント", model.NOTES)
                .SetString("職員コード", model.STAFF_CODE)
                .SetString("職員名", model.STAFF_NAME)
                .SetString("レコード削除情報", model.DELETED_DATE)

                .Update()
            Next

        End With

    End Sub

    Public Sub Saveバイタル記録リストToDB()
        SaveListToDB()
    End Sub

End Class
