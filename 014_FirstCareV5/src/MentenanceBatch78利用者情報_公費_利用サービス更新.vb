' Sets 種類78_地域通所 to "1" on M_利用者情報_公費 rows that already use 種類15_通所介護 and belong to one of three
' schemes. The three scheme codes are read from the subsidy list when the instance is built, and
' sqlWhere is formatted from them. updateField then walks the matching rows between LockDB and
' UnLockDB.
Option Strict On
Option Explicit On

Imports FCLib

Public Class MentenanceBatch78利用者情報_公費_利用サービス更新
    Inherits AbstractMentenanceBatch

    '公費リストを取得する
    Private w公費情報List As String() = m公費情報.f_Get公費Inf()
    '制度番号を設定する

    ' 17:後期高齢者　法別番号81
    Private 法別番号81() As String = Split(w公費情報List(16), "/")
    ''' <summary>
    ''' Each code is the third "/"-separated part of entries 16, 17 and 18 of the list, so "x/y/z"
    ''' gives "z". A shorter list or entry throws while the object is being constructed.
    ''' </summary>
    Private 制度番号17 As String = 法別番号81(2)   '制度

    '25:障害支援区分 法別番号25
    Private 法別番号25() As String = Split(w公費情報List(17), "/")
    Private 制度番号18 As String = 法別番号25(2)   '制度 

    '12:特定疾患（国） 法別番号12
    Private 法別番号12() As String = Split(w公費情報List(18), "/")
    Private 制度番号19 As String = 法別番号12(2)   '制度 

    ''' <summary>
    ''' 利用 is both the match value for 種類15_通所介護 and the value written. sqlWhere is declared after
    ''' the three codes, and field initializers run in declaration order, so it sees them already
    ''' filled.
    ''' </summary>
    Private Const 利用 As String = "1"
    Private Const targetField = "種類78_地域通所" '対象のフィールド情報

    '更新するレコードの抽出条件（SQLのWHERE）
    Private sqlWhere As String = String.Format("[種類15_通所介護] = '{0}' And ([制度] = '{1}' Or [制度] =  '{2}' Or [制度] =  '{3}')",
                                               利用, 制度番号17, 制度番号18, 制度番号19)

    ''' <summary>更新</summary>
    ''' <remarks></remarks>
    Protected Overrides Sub execute(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)
        Dim adoObj As cAdo = mLock.LockDB()

        updateField("M_利用者情報_公費", adoObj)

        mLock.UnLockDB(adoObj)
    End Sub

    Private Sub updateField(tblName As String, ByRef adoObj As cAdo)

        For Each ado As cAdo In New SelectUpdate(tblName, sqlWhere, adoObj)
            Dim value As String
            value = ado.GetString("制度")
            ' All three scheme codes lead to the same write, and a row with any other 制度 is
            ' updated unchanged.
            If value = 制度番号17 Then
                adoObj.SetString(targetField, 利用)
            ElseIf value = 制度番号18 Then
                adoObj.SetString(targetField, 利用)
            ElseIf value = 制度番号19 Then
                adoObj.SetString(targetField, 利用)
            End If

            adoObj.Update()
        Next

    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_78利用者情報_公費_更新日"
        End Get
    End Property
End Class
