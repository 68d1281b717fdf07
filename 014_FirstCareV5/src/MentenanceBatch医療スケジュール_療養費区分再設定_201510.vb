' Rewrites 療養費区分 in the weekly, planned-monthly and actual-monthly medical schedule tables when it
' holds one of three label strings. Each label is replaced with the value
' Lib医療訪問看護.set療養費区分ForDBデータ returns for the matching enum member. execute runs updateField on the
' three tables in turn under one lock with the same sqlWhere, so each table needs a 療養費区分 column.
Option Strict On
Option Explicit On

Imports FCLib

Public Class MentenanceBatch医療スケジュール_療養費区分再設定_201510
    Inherits AbstractMentenanceBatch

    Private Const 療養費3人以上 As String = "11.療養費Ⅱ３人以上"
    Private Const 精神療養費3人以上 As String = "12.精神療養費Ⅲ３人以上"
    Private Const 退院支援指導加算 As String = "10.退院支援指導加算"
    Private Const targetField = "療養費区分" '対象のフィールド情報

    '更新するレコードの抽出条件（SQLのWHERE）
    Private sqlWhere As String = String.Format("[療養費区分] = '{0}' Or [療養費区分] =  '{1}' Or [療養費区分] =  '{2}'",
                                               療養費3人以上, 精神療養費3人以上, 退院支援指導加算)

    Protected Overrides Sub execute(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)
        Dim adoObj As cAdo = mLock.LockDB()

        '医療スケジュール（週間）のDBテーブル(新法)
        updateField(c医療_週間DB_データ._TBL名, adoObj)
        '医療スケジュール（月間）のDB_予定テーブル(新法)
        updateField(c医療_月間DB_データ._TBL名(en.プランまたは実績.予), adoObj)
        '医療スケジュール（月間）のDB_実績テーブル(新法)
        updateField(c医療_月間DB_データ._TBL名(en.プランまたは実績.実績), adoObj)

        mLock.UnLockDB(adoObj)
    End Sub

    Private Sub updateField(tblName As String, ByRef adoObj As cAdo)
        For Each ado As cAdo In New SelectUpdate(tblName, sqlWhere, adoObj)
            Dim 療養費区分 As String = ado.GetString(targetField)

            ' The mapping is 療養費3人以上 to 療養費Ⅱ３人以上, 精神療養費3人以上 to 精神療養費Ⅲ３人以上, and 退院支援指導加算 to
            ' 退院支援指導加算. Any other value is written back unchanged.
            If 療養費区分 = 療養費3人以上 Then
                adoObj.SetString(targetField, Lib医療訪問看護.set療養費区分ForDBデータ(c医療_月間DB_データ.en療養費区分.療養費Ⅱ３人以上))
            ElseIf 療養費区分 = 精神療養費3人以上 Then
                adoObj.SetString(targetField, Lib医療訪問看護.set療養費区分ForDBデータ(c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ３人以上))
            ElseIf 療養費区分 = 退院支援指導加算 Then
                adoObj.SetString(targetField, Lib医療訪問看護.set療養費区分ForDBデータ(c医療_月間DB_データ.en療養費区分.退院支援指導加算))
            End If
            adoObj.Update()
        Next
    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_医療スケジュール_療養費区分再設定_201510_更新日"
        End Get
    End Property
End Class
