' Saves and deletes non-insurance service registration records through the base class. After each
' successful base save or delete, it refreshes the old charge management information through
' mCashManager on the same database object. When the base call fails, it returns False and skips
' that refresh.
Imports FCLib

Public Class cデータ_登録_保険外サービス
    Inherits cデータ_登録_保険外サービスBase

    Public Sub New()
        Me.New(Nothing, "M_登録情報_保険外サービス")
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    Public Overrides Function SaveData_Ado(ByVal adoObj As cAdo, isNew As Boolean) As Boolean
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False
        mCashManager.Update管理情報_旧課金情報(adoObj)
        Return True
    End Function
    Public Overrides Function DeleteData_Ado(ByVal adoObj As cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        mCashManager.Update管理情報_旧課金情報(adoObj)
        Return True
    End Function

End Class
