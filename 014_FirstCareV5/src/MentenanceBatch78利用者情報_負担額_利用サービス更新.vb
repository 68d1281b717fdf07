' Sets 種類78_地域密着型通所介護 to "1" on T_利用者情報_負担額 rows that use 種類15_通所介護 and whose 制度 begins with "2"
' or "3". sqlWhere narrows the rows with LIKE prefixes, and updateField checks the first character
' again before writing. All of this runs on the connection locked in execute.
Option Strict On
Option Explicit On

Imports FCLib

Public Class MentenanceBatch78利用者情報_負担額_利用サービス更新
    Inherits AbstractMentenanceBatch

    Private Const 制度2 As String = "2"
    Private Const 制度3 As String = "3"

    Private Const 利用 As String = "1"

    Private Const targetField = "種類78_地域密着型通所介護"

    '更新するレコードの抽出条件（SQLのWHERE）
    Private sqlWhere As String = String.Format("[種類15_通所介護] = '{0}' And ([制度] like '{1}%' Or [制度] Like '{2}%')", 利用, 制度2, 制度3)

    ''' <summary>更新</summary>
    ''' <remarks></remarks>
    Protected Overrides Sub execute(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)
        Dim adoObj As cAdo = mLock.LockDB()

        updateField("T_利用者情報_負担額", adoObj)

        mLock.UnLockDB(adoObj)
    End Sub

    Private Sub updateField(tblName As String, ByRef adoObj As cAdo)
        Dim iseido As String
        For Each ado As cAdo In New SelectUpdate(tblName, sqlWhere, adoObj)
            ' Mid from position 1 for 1 character takes the leading character, so "21" gives "2"
            ' and matches 制度2. An empty 制度 gives "" and matches no case, but the row is still
            ' updated.
            iseido = Mid(ado.GetString("制度"), 1, 1)
            Select Case iseido
                Case 制度2
                    adoObj.SetString(targetField, 利用)
                Case 制度3
                    adoObj.SetString(targetField, 利用)
            End Select

            adoObj.Update()
        Next

    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_78利用者情報_負担額_更新日"
        End Get
    End Property
End Class
