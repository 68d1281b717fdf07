' Abstract base for the guideline assessment records. It adds the user key, the name and the
' registration sequence fields, and registers them with 作成番号 as columns in its constructor.
' Printing is left to each section subclass. A delete refreshes the user's cached management info
' only after the inherited delete succeeds.
Option Strict On

Public MustInherit Class Abstractデータ_アセスメント_ガイドライン
    Inherits cデータ_基本

    Public FK_利用者 As String
    Public 氏名 As String
    Public 登録seq番号 As Integer

    Public MustOverride Overloads Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Short, _
                 ByVal grayColor As System.Drawing.Color, arg基準データ As cデータ_ガイドライン00_基準, argデータ_認定調査 As cデータ_利用者情報_認定調査票)

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ' 作成番号 is registered here for every subclass, even though the field itself is declared in
        ' subclasses such as cデータ_ガイドライン00_基準.
        Me.ModifyList("FK_利用者")
        Me.ModifyList("氏名")
        Me.ModifyList("登録seq番号")
        Me.ModifyList("作成番号")
    End Sub


    Overrides Sub ClearData()
        MyBase.ClearData()
    End Sub

    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean

        If isNew Then
        End If

        Return True
    End Function

    Public Overrides Function SaveData_Extra(adoObj As FCLib.cAdo, ByRef isUpdate As Boolean) As Boolean
        isUpdate = True
        Return True

    End Function

    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean

        ' If the inherited delete fails, this returns False and does not touch the cache.
        If MyBase.DeleteData_Ado(adoObj) = False Then
            Return False
        Else
            mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
            Return True
        End If

    End Function

End Class
