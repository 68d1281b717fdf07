''' <summary>
''' Holds one municipal-specific addition setting for an insurer and a start month, with a "no daily
''' proration" flag for each of service kinds 73, 76 and 77. Saving and deleting go through cデータ_基本,
''' and each success refreshes the matching mCashManager cache. The shared list 市町村独自加算設定Listキャッシュ
''' answers lookups without going to the database: the newest setting in force for a month is found
''' first, and the flag for a service kind is then read from it.
''' </summary>
Public Class cデータ_登録情報_保険者_市町村独自加算設定
    Inherits cデータ_基本

    ''' <summary>
    ''' Shared by all instances and read by get保険者_市町村独自加算設定. It must be set before that method is
    ''' called, because the query enumerates it directly.
    ''' </summary>
    Public Shared 市町村独自加算設定Listキャッシュ As List(Of cデータ_登録情報_保険者_市町村独自加算設定)

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New()
        Me.New(Nothing, "M_登録情報_保険者_市町村独自加算設定")
    End Sub

    Public 保険者番号 As String
    Public 保険者名 As String
    Public 適用開始年月 As Date

    Public 種類_73_日割算定無 As Boolean
    Public 種類_76_日割算定無 As Boolean
    Public 種類_77_日割算定無 As Boolean


    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)

        MyBase.New(itemList, tblName)

        ModifyList("保険者番号")
        ModifyList("保険者名")
    End Sub

    Public Overrides Sub ClearData()
        MyBase.ClearData()

    End Sub

    Public Overrides Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean

        Return MyBase.LoadData_Ado(adoObj)
    End Function

    Public Overrides Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean
        Return False
    End Function

    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean

        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False
        ' The cache is refreshed only after a successful base save.
        mCashManager.Update管理情報_保険者情報_市町村独自加算設定(adoObj)
        Return True

    End Function

    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
        If Not MyBase.DeleteData_Ado(adoObj) Then Return False
        mCashManager.Update管理情報_保険者情報_市町村独自加算設定(adoObj)
        Return True
    End Function

    ''' <summary>
    ''' Returns the latest setting for the insurer whose start month is not after the first day of
    ''' i基準年月's month. Example: with settings starting in months 4 and 10 and a base date of the
    ''' 15th of month 10, the month-10 setting is returned; for month 9, the month-4 setting is
    ''' returned. Returns Nothing when none qualifies.
    ''' </summary>
    Public Shared Function get保険者_市町村独自加算設定(i基準年月 As Date, ByVal i保険者番号 As String) As cデータ_登録情報_保険者_市町村独自加算設定

        Return (From owner In 市町村独自加算設定Listキャッシュ Where owner.保険者番号 = i保険者番号 AndAlso owner.適用開始年月 <= FCLib.fc.d日付関係.月初(i基準年月) Order By owner.適用開始年月 Descending).FirstOrDefault

    End Function


    Public Shared Function get保険者_指定サービスの市町村独自加算設定(i基準年月 As Date, ByVal i保険者番号 As String, iサービス種類 As String) As Boolean
        Dim owner As cデータ_登録情報_保険者_市町村独自加算設定 = get保険者_市町村独自加算設定(i基準年月, i保険者番号)

        If owner Is Nothing Then Return False

        ' The first two characters of the service kind choose the flag, so "73" followed by any
        ' suffix reads 種類_73_日割算定無. Any other prefix, or having no setting at all, gives False.
        If Mid(iサービス種類, 1, 2) = "73" Then Return owner.種類_73_日割算定無
        If Mid(iサービス種類, 1, 2) = "76" Then Return owner.種類_76_日割算定無
        If Mid(iサービス種類, 1, 2) = "77" Then Return owner.種類_77_日割算定無
        Return False

    End Function

End Class
