' Saves excretion records from 排泄記録リスト into T_日常業務_排泄記録, one row per AP_更新キー. Save排泄記録リストToDB runs
' the overridden SaveListToDB, which for each item counts matching rows, opens them with the same
' quote-escaped filter, appends when none exist and then writes every column before Update. Unlike
' the other record savers here it has no staff name and stores an optional set number.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc

Public Class cデータ_アサインPro_記録データ_排泄記録
    Inherits cデータ_アサインPro_基本

    Public UNIQ_KEY As String
    Public SERVICE_CODE As String
    Public USER_CODE As String
    Public USER_NAME As String
    Public RECORD_DATETIME As System.Nullable(Of Date)
    Public STAFF_CODE As String
    Public EXCRETION_TOOL As String
    Public URINATION_AMOUNT As String
    Public URINATION_FORM As String
    Public DEFECATION_AMOUNT As String
    Public DEFECATION_FORM As String
    Public NOTES As String
    Public INCONTINENCE As String
    Public SET_NO As System.Nullable(Of Integer)
    Public DELETED_DATE As String

    Public 排泄記録リスト As New List(Of cデータ_アサインPro_記録データ_排泄記録)

    Protected Overrides Sub SaveListToDB()

        Dim 件数 As Integer = 0

        With AdoObj_Upd

            For Each model As cデータ_アサインPro_記録データ_排泄記録 In 排泄記録リスト

                件数 = .GetRs_SelectCount("T_日常業務_排泄記録", String.Format("[AP_更新キー] = '{0}'", Replace(model.UNIQ_KEY, "'", "''")), "", False)

                ' The filter repeats the one used for the count, so the decision on the next lines
                ' and the opened record set refer to the same key.
                .GetRs_Update("T_日常業務_排泄記録", String.Format("[AP_更新キー] = '{0}'", Replace(model.UNIQ_KEY, "'", "''")))

                If 件数 = 0 Then
                    .Append()
                End If

                .SetString("AP_更新キー", model.UNIQ_KEY)
                .SetString("設定画面ID", "9")
                .SetString("サービス種類", model.SERVICE_CODE)
                .SetString("FK_利用者", model.USER_CODE)
                .SetString("氏名", model.USER_NAME)
                ' An empty RECORD_DATETIME becomes Date.MinValue through Convert.ToDateTime.
                .SetDate("記録日時", Convert.ToDateTime(model.RECORD_DATETIME))
                ' STAFF_CODE is stored in the 記録者 column, not a 職員コード column as in the other
                ' record tables.
                .SetString("記録者", model.STAFF_CODE)
                .SetString("排泄用具", model.EXCRETION_TOOL)
                .SetString("排尿量", model.URINATION_AMOUNT)
                .SetString("排尿形態", model.URINATION_FORM)
                .SetString("排便量", model.DEFECATION_AMOUNT)
                .SetString("排便形態", model.DEFECATION_FORM)
                .SetString("コメント", model.NOTES)
                .SetString("失禁", model.INCONTINENCE)
                ' When SET_NO is empty, Integer.MinValue is passed to SetInt in its place; a value
                ' such as 3 is passed through unchanged.
                .SetInt("セットNo", If(model.SET_NO.HasValue, CInt(model.SET_NO), Integer.MinValue))
                .SetString("レコード削除情報", model.DELETED_DATE)

                .Update()
            Next

        End With

    End Sub
    Public Sub Save排泄記録リストToDB()
        SaveListToDB()
    End Sub

End Class
