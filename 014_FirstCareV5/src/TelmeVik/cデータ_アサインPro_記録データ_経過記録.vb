' Saves progress-note records from 経過記録リスト into the table named by mAdo.TBL_KAIGOSHIENKEIKA, one
' row per AP_更新キー. Save経過記録リストToDB runs SaveListToDB, which counts existing rows for the key,
' opens them, appends when none exist and writes the columns. Two print options are written only
' on insert, and the photo flag is derived from whether a photo key is present.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc

Public Class cデータ_アサインPro_記録データ_経過記録
    Inherits cデータ_アサインPro_基本

    Public UNIQ_KEY As String
    Public SERVICE_NAME As String
    Public SERVICE_CODE As String
    Public USER_NAME As String
    Public USER_CODE As String
    Public RECORD_DATE As System.Nullable(Of Date)
    Public RECORD_DATETIME As System.Nullable(Of Date)
    Public LOCATION As String
    Public RECORD_CLASSIFICATION As String
    Public STAFF_CODE As String
    Public CONTENTS As String
    Public PHOTO_DATA_KEY As String
    Public DELETED_DATE As String

    ''' <summary>
    ''' Batch of items written by SaveListToDB; the owning instance's own fields are not saved.
    ''' </summary>
    Public 経過記録リスト As List(Of cデータ_アサインPro_記録データ_経過記録) = New List(Of cデータ_アサインPro_記録データ_経過記録)

    ''' <summary>
    ''' Fixed values: the two options are written only for new rows, and the photo flags are chosen
    ''' by PHOTO_DATA_KEY.
    ''' </summary>
    Private Const 強調印字オプション = "0"
    Private Const 印刷オプション = "1"
    Private Const 写真あり = "1"
    Private Const 写真なし = "0"

    Protected Overrides Sub SaveListToDB()

        Dim 件数 As Integer = 0

        With AdoObj_Upd

            For Each model As cデータ_アサインPro_記録データ_経過記録 In 経過記録リスト

                件数 = .GetRs_SelectCount(mAdo.TBL_KAIGOSHIENKEIKA, String.Format("[AP_更新キー] = '{0}'", Replace(model.UNIQ_KEY, "'", "''")), "", False)

                ' Opens rows with the same key filter as the count, so 件数 tells whether the Set
                ' calls target an existing row or the one appended next.
                .GetRs_Update(mAdo.TBL_KAIGOSHIENKEIKA, String.Format("[AP_更新キー] = '{0}'", Replace(model.UNIQ_KEY, "'", "''")))

                If 件数 = 0 Then
                    .Append()
                End If

                .SetString("AP_更新キー", model.UNIQ_KEY)
                .SetString("設定画面ID", "9")
                ' The service name comes from the inherited 経過記録_サービス名称, not from the item's
                ' SERVICE_NAME, which this method never reads.
                .SetString("サービス名称", 経過記録_サービス名称)
                .SetString("サービス種類", model.SERVICE_CODE)
                .SetString("姓名", model.USER_NAME)
                .SetString("FK_利用者", model.USER_CODE)
                .SetDate("年月日", Convert.ToDateTime(model.RECORD_DATE))
                .SetDate("時刻", Convert.ToDateTime(model.RECORD_DATETIME))
                ' Options are set only on insert, so an existing row keeps whatever print settings
                ' it already has when it is rewritten.
                If 件数 = 0 Then
                    .SetString("強調印字オプション", 強調印字オプション)
                    .SetString("印刷オプション", 印刷オプション)
                End If
                .SetString("場所", model.LOCATION)
                .SetString("分類", model.RECORD_CLASSIFICATION)
                .SetString("報告者", model.STAFF_CODE)
                .SetString("支援経過内容", model.CONTENTS)
                ' Example: a PHOTO_DATA_KEY of Nothing or "" stores 写真あり = "0", and any non-empty
                ' key stores "1"; the key itself is stored just below.
                If String.IsNullOrEmpty(model.PHOTO_DATA_KEY) Then
                    .SetString("写真あり", 写真なし)
                Else
                    .SetString("写真あり", 写真あり)
                End If
                .SetString("写真バイナリキー", model.PHOTO_DATA_KEY)
                .SetString("レコード削除情報", model.DELETED_DATE)

                .Update()
            Next

        End With

    End Sub

    Public Sub Save経過記録リストToDB()
        SaveListToDB()
    End Sub

End Class
