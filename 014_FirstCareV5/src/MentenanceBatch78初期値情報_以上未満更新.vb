' Copies the 以上 setting from the 15-minute time-division field into the 78 field of the M_初期値情報
' table. execute takes a connection from mLock.LockDB and passes it to updateField, which walks
' the rows chosen by sqlWhere; execute then returns the connection through mLock.UnLockDB.
Option Strict On
Option Explicit On

Imports FCLib

Public Class MentenanceBatch78初期値情報_以上未満更新
    Inherits AbstractMentenanceBatch

    Private Const 以上 As String = "2.以上"

    Private Const targetField = "時間区切り_78_未満_以上"

    '更新するレコードの抽出条件（SQLのWHERE）
    Private sqlWhere As String = String.Format("[時間区切り_15_未満_以上] = '{0}'", 以上)


    ''' <summary>更新</summary>
    ''' <remarks></remarks>
    Protected Overrides Sub execute(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)

        Dim adoObj As cAdo = mLock.LockDB()

        updateField("M_初期値情報", adoObj)

        mLock.UnLockDB(adoObj)

    End Sub

    Private Sub updateField(tblName As String, ByRef adoObj As cAdo)

        For Each ado As cAdo In New SelectUpdate(tblName, sqlWhere, adoObj)
            Dim value As String
            value = ado.GetString("時間区切り_15_未満_以上")

            ' Repeats the WHERE test in code. A row with any other value is still passed to
            ' Update, unchanged.
            If value = 以上 Then
                adoObj.SetString(targetField, 以上)
            End If

            adoObj.Update()
        Next

    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_78時間区切り_更新日"
        End Get
    End Property
End Class
