''' <summary>
''' Holds one insurer registration record for table M_登録情報_保険者: the insurer number, its name and
''' reading, an active flag, a note, and six numbered groups of department, contact person, TEL, FAX
''' and comment. Loading, saving and deleting are done by cデータ_基本. After a successful save it makes
''' sure a unit-price row exists for the insurer in M_登録情報_総合事業単価, then refreshes the cached insurer
''' and unit-price information through mCashManager. A successful delete refreshes only the cached
''' insurer information.
''' </summary>
Public Class cデータ_登録_保険者
    Inherits cデータ_基本

    Public ログ更新情報 As String
    Public 保険者番号 As String
    Public 保険者名_フリガナ As String
    Public 保険者名 As String
    Public 有効フラグ As Boolean
    Public 備考 As String
    Public 部署名1 As String
    Public 担当者名1 As String
    Public TEL1 As String
    Public FAX1 As String
    Public コメント1 As String
    Public 部署名2 As String
    Public 担当者名2 As String
    Public TEL2 As String
    Public FAX2 As String
    Public コメント2 As String
    Public 部署名3 As String
    Public 担当者名3 As String
    Public TEL3 As String
    Public FAX3 As String
    Public コメント3 As String
    Public 部署名4 As String
    Public 担当者名4 As String
    Public TEL4 As String
    Public FAX4 As String
    Public コメント4 As String
    Public 部署名5 As String
    Public 担当者名5 As String
    Public TEL5 As String
    Public FAX5 As String
    Public コメント5 As String
    Public 部署名6 As String
    Public 担当者名6 As String
    Public TEL6 As String
    Public FAX6 As String
    Public コメント6 As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New()
        ' Passes no item list, so the record is bound to its table name only and not to any screen
        ' controls.
        Me.New(Nothing, "M_登録情報_保険者")
    End Sub


    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)

        MyBase.New(itemList, tblName)
    End Sub

    Public Overrides Sub ClearData()
        ' The base clear runs first and the active flag is set afterwards, so a cleared or new
        ' record always starts as active.
        MyBase.ClearData()

        '有効フラグ
        Me.有効フラグ = True
    End Sub

    Public Overrides Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean

        Return MyBase.LoadData_Ado(adoObj)
    End Function

    ''' <summary>
    ''' Always answers False and leaves oMsgInf untouched.
    ''' </summary>
    Public Overrides Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean
        Return False
    End Function

    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean

        ' When the base save fails, the method stops here, so no unit-price row is written and the
        ' caches are not refreshed.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then
            Return False
        End If

        ' The unit-price row is written before the two cache refreshes, so the unit-price refresh
        ' can see the new row.
        Save単価(adoObj, Me.保険者番号, Me.保険者名)
        mCashManager.Update管理情報_保険者情報(adoObj)
        mCashManager.Update管理情報_総合事業単価(adoObj, False)
        Return True
    End Function

    ''' <summary>
    ''' Inserts a unit-price row only when none exists yet for i保険者番号; existing rows are never
    ''' changed. Single quotes in the number are doubled so the value stays inside the SQL string
    ''' literal.
    ''' </summary>
    Public Shared Sub Save単価(adoObj As FCLib.cAdo, ByVal i保険者番号 As String, ByVal i保険者名 As String)
        With adoObj
            .GetRs_Update("M_登録情報_総合事業単価", $"[保険者番号] = '{Replace(i保険者番号, "'", "''")}'")
            If .EOF = True Then
                '新規


                Dim newPK As Integer = Get最大_計画基準番号_改(adoObj, "M_登録情報_総合事業単価", "PK_総合事業単価", True, "")

                Dim tan As c保険者別単価 = c保険者別単価.get保険者単価List(i保険者番号)

                ' If c保険者別単価 has nothing for this insurer, no row is inserted and the method
                ' returns silently.
                If tan IsNot Nothing Then
                    ' Reopens the table for update, filtered on a null 更新キー, and then appends the
                    ' new row to it. The row gets a fixed start month literal and a new GUID as
                    ' its 更新キー.
                    .GetRs_Update("M_登録情報_総合事業単価", "[更新キー] IS NULL")
                    .Append()
                    .SetDate("適用開始年月", #4/1/2018#)
                    .SetString("保険者番号", i保険者番号)
                    .SetString("保険者名", i保険者名)
                    .SetString("地域区分", tan.地域区分)
                    .SetInt("PK_総合事業単価", newPK)
                    .SetString("更新キー", Guid.NewGuid.ToString)
                    .Update()
                End If
            End If
        End With

    End Sub


    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean

        If Not MyBase.DeleteData_Ado(adoObj) Then Return False
        ' Only the insurer cache is refreshed here; unit-price rows are left as they are.
        mCashManager.Update管理情報_保険者情報(adoObj)
        Return True
    End Function

End Class
