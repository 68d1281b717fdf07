Imports FCLib

''' <summary>
''' The recipient's own record, M_利用者_個人: name, address, contacts, doctors, payment and bank
''' details and the services used (種類NN_*). A new record gets its PK_利用者 from the counter in
''' K_管理情報 (KY + six digits) while the save holds the lock; _MySaveData_Lock直後 lets the screen
''' store what belongs to the same save (the photo) or cancel it.
''' </summary>
Public Class cデータ_利用者_基本
    Inherits cデータ_基本

#Region "データ項目"
    Public ログ更新情報 As String

    Public PK_利用者 As String
{fields}

{svcf}
#End Region

#Region "お支払い方法"
    Public Shared Function 支払い方法_現金集金() As String
        Return "現金集金"
    End Function
    Public Shared Function 支払い方法_口座振込み() As String
        Return "指定口座振込"
    End Function
    Public Shared Function 支払い方法_自動引落し() As String
        Return "口座自動引落"
    End Function
    Public Shared Function 支払い方法_その他() As String
        Return "その他"
    End Function
#End Region

    ''' <summary>
    ''' Raised while the save holds the lock, after the key of a new record is set; setting isCancel
    ''' stops the save.
    ''' </summary>
    Public Event _MySaveData_Lock直後(ByVal adoObj As cAdo, ByRef isCancel As Boolean)

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New()
        Me.New(Nothing, "M_利用者_個人")
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        Me.ModifyList("PK_利用者")
    End Sub

    Public Overrides Sub ClearData()
        MyBase.ClearData()
        Me.有効フラグ = True
    End Sub

    ''' <summary>
    ''' A new record takes the next number of K_管理情報.登録番号 (a missing counter counts as 0) as
    ''' its key, e.g. 5 gives "KY000005"; the counter is written in the same locked update.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        If isNew AndAlso "" = Me.PK_利用者 Then
            Dim 登録番号 As Integer = 0
            For Each ado As cAdo In New SelectUpdate("K_管理情報", "", adoObj)
                登録番号 = mAdo.Null2Int(ado.GetInt("登録番号")) + 1
                ado.SetInt("登録番号", 登録番号)
                ado.Update()
                Exit For
            Next ado
            Me.PK_利用者 = "KY" & Format(登録番号, "000000")
        End If

        Dim isCancel As Boolean = False
        RaiseEvent _MySaveData_Lock直後(adoObj, isCancel)
        Return Not isCancel
    End Function

    Public Overrides Function SaveData_Ado(ByVal adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False
        mCashManager.Update管理情報_利用者基本(adoObj, Me.PK_利用者, False)
        Return True
    End Function

End Class
