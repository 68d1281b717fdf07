' Sets 種類78_地域密着型通所介護 to "1" on every M_利用者_個人 row whose 種類15_通所介護 is "1". The work runs on one
' locked connection that execute takes, and execute releases it after updateField has walked the
' rows.
Option Strict On
Option Explicit On

Imports FCLib

Public Class MentenanceBatch78利用者情報_利用サービス更新
    Inherits AbstractMentenanceBatch

    Private Const 利用 As String = "1"

    Private Const targetField = "種類78_地域密着型通所介護" '対象のフィールド情報

    '更新するレコードの抽出条件（SQLのWHERE）
    Private sqlWhere As String = String.Format("[種類15_通所介護] = '{0}'", 利用)

    ''' <summary>更新</summary>
    ''' <remarks></remarks>
    Protected Overrides Sub execute(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)

        Dim adoObj As cAdo = mLock.LockDB()

        updateField("M_利用者_個人", adoObj)

        mLock.UnLockDB(adoObj)
    End Sub

    Private Sub updateField(tblName As String, ByRef adoObj As cAdo)

        For Each ado As cAdo In New SelectUpdate(tblName, sqlWhere, adoObj)
            Dim value As String
            value = ado.GetString("種類15_通所介護")
            ' This is the same test as sqlWhere, so the 15 flag is carried into the 78 flag as the
            ' same "1". Other rows are updated unchanged.
            If value = 利用 Then
                adoObj.SetString(targetField, 利用)
            End If

            adoObj.Update()
        Next

    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_78利用情報_更新日"
        End Get
    End Property
End Class
