' Holds one header record of T_サービス計画_居宅_評価表01_基本 together with its detail rows in 詳細List.
' LoadData reads the header through the base class and then replaces 詳細List with the rows matching
' the selected user, FK_計画_基準 and 評価表_番号. SaveData saves the header, copies its keys onto every
' detail and saves each detail. DeleteData_Ado removes the header and then its details. A new
' record reads 新規_データ_計画書_計画書1 in SaveData_Lock直後, so that property must be set before the first
' save.
Imports FirstCareV5
Public Class cデータ_計画書_評価表
    Inherits Abstractデータ_サービス計画_居宅サービス計画_4_5_6

    ''' <summary>
    ''' FK_計画_基準 and 評価表_番号 link this header to its details, and SaveData copies them, with FK_利用者,
    ''' onto every detail.
    ''' </summary>
    Public FK_計画_基準 As Integer
    Public 評価表_番号 As Integer
    Public FK_利用者 As String
    Public 計画書番号 As Integer
    Public 評価日 As Date

    ''' <summary>
    ''' Read only when isNew in SaveData_Lock直後, where it supplies FK_計画_基準 and 計画書番号.
    ''' </summary>
    Public Property 新規_データ_計画書_計画書1 As cデータ_計画書_計画書1
    Public Property 詳細List As New List(Of cデータ_計画書_評価表_詳細)
    ''' <summary>
    ''' Both overrides return fields unchanged: FK_計画_基準 as the plan key and 計画書番号 as the related
    ''' plan number.
    ''' </summary>
    Public Overrides ReadOnly Property FK計画Keyフィールド As Integer
        Get
            Return FK_計画_基準
        End Get
    End Property

    Public Overrides ReadOnly Property 関連計画書1_計画書番号 As Integer
        Get
            Return 計画書番号
        End Get
    End Property

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_評価表01_基本")
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList(NameOf(FK_計画_基準))
        ModifyList(NameOf(評価表_番号))
        ModifyList(NameOf(FK_利用者))
        ModifyList(NameOf(計画書番号))
    End Sub

    Public Overloads Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Overrides Function Createインスタンス() As Abstractデータ_サービス計画_居宅サービス計画_4_5_6
        ' Lets code that holds only the abstract base create a blank record of this concrete type.
        Return New cデータ_計画書_評価表
    End Function

    Public Overrides Function InvokeComboDataBy計画書毎() As FCLib.cComboData
        ' The label is Get小規模多機能で作成() followed by both numbers padded to two digits, a full-width
        ' space and the 和暦 date. For plan 3 and evaluation 12 the middle part reads "03 - 12". The
        ' combo value is 更新キー.
        Return New FCLib.cComboData(Get小規模多機能で作成() &
                                    Format(FCLib.mAdo.Null2Int(関連計画書1_計画書番号), "0#") & " - " &
                                    Format(FCLib.mAdo.Null2Int(評価表_番号), "0#") & "　" &
                                    FCLib.fc.d日付関係.和暦YMD(評価日, False), Me.更新キー)
    End Function

    Public Overrides Sub ClearData()
        ' Also empties 詳細List, so a cleared header keeps no details from an earlier load.
        MyBase.ClearData()
        詳細List.Clear()
    End Sub

    Public Overloads Overrides Function LoadData(Optional defaultTblName As String = "", Optional defaultFindStr As String = "", Optional defaultOrderStr As String = "") As Boolean
        Dim rc = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)
        ' Single quotes are doubled so the key can sit inside a quoted SQL literal, and a Nothing
        ' key becomes an empty string.
        Dim userKey As String = If(mFirstCare_共通情報.Selected利用者Key, "").Replace("'", "''")
        詳細List = cデータ_基本.MakeList(Of cデータ_計画書_評価表_詳細)(
            "T_サービス計画_居宅_評価表02_詳細",
            $"[FK_利用者] = '{userKey}' And [FK_計画_基準]='{FK_計画_基準}' And [評価表_番号]='{評価表_番号}'", "", "", Nothing).ToList

        Return rc
    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew Then
            ' The next 評価表_番号 is computed with the same adoObj and is scoped to the selected user
            ' and this plan key.
            FK_計画_基準 = Me.新規_データ_計画書_計画書1.FK_計画_基準
            計画書番号 = Me.新規_データ_計画書_計画書1.計画書番号
            Dim userKey As String = If(mFirstCare_共通情報.Selected利用者Key, "").Replace("'", "''")
            評価表_番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_居宅_評価表01_基本", NameOf(評価表_番号), False, $"[FK_利用者] = '{userKey}' And [FK_計画_基準] ='{FK_計画_基準}'")
        End If
        Return True
    End Function

    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew Then
            ' Only a new record takes the selected user, so an existing record keeps its loaded
            ' owner.
            FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        End If

        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False
        ' Reached only after the base write succeeded.
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function

    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        Dim rc = MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)
        ' Details are written only after the header save succeeded. The result of each detail save
        ' is ignored, so rc reflects the header alone.
        If rc Then
            Dim index = 0
            For Each d詳細 In 詳細List
                d詳細.FK_計画_基準 = FK_計画_基準
                d詳細.FK_利用者 = FK_利用者
                d詳細.評価表_番号 = 評価表_番号
                ' For a new header every detail's key is blanked, which sends each detail down the
                ' insert branch below.
                If isNew Then
                    d詳細.更新キー = ""
                End If

                ' A non-empty 更新キー updates the existing row, and an empty one inserts a new row.
                If d詳細.更新キー <> "" Then
                    d詳細.SaveData(False, "", "")
                Else
                    d詳細.SaveData(True, "", "")
                End If
            Next
        End If
        Return rc
    End Function

    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
        ' If either delete fails, the method returns False before the user management info is
        ' updated.
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        If cデータ_計画書_評価表_詳細.DeleteBy基本(Me) = False Then Return False
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function

    ''' <summary>
    ''' Matches on all six keys and returns Nothing when no detail exists yet for that service-type
    ''' row.
    ''' </summary>
    Public Function Find詳細(dサービス種別 As cデータ_計画書2_詳細05_サービス種別) As cデータ_計画書_評価表_詳細
        Return 詳細List.FirstOrDefault(Function(d) d.FK_計画_基準 = dサービス種別.FK_計画_基準 AndAlso
                                               d.課題_詳細番号 = dサービス種別.課題_詳細番号 AndAlso
                                               d.長期目標_詳細番号 = dサービス種別.長期目標_詳細番号 AndAlso
                                               d.短期目標_詳細番号 = dサービス種別.短期目標_詳細番号 AndAlso
                                               d.援助内容_詳細番号 = dサービス種別.援助内容_詳細番号 AndAlso
                                               d.サービス種別_詳細番号 = dサービス種別.サービス種別_詳細番号)
    End Function
End Class
