Imports FCLib

''' <summary>
''' A billing job (請求JOB), T_請求管理_請求手順_定義: the month billed, bulk ("一括") or individual
''' ("特定") selection, the forms requested and the counts shown in the job list. Its clients are the
''' rows of T_請求管理_請求手順_利用者別 sharing its 作成番号; 請求JOB_利用者List holds them on screen
''' and is written with the job (Nothing leaves the stored rows as they are).
''' </summary>
Public Class cデータ_請求手順定義
    Inherits cデータ_基本

    Public Const TBL_NAME As String = "T_請求管理_請求手順_定義"
    Public Const TBL_NAME_利用者別 As String = "T_請求管理_請求手順_利用者別"

    Public 作成番号 As Integer
    Public 対象年月 As Integer
    Public 一括または特定 As String

    '国保連・包括
    Public 請求区分_様式１１ As Boolean
    Public 請求区分_様式７ As Boolean
    Public 請求区分_様式２_３ As Boolean
    Public 選択中の利用者数 As Integer
    Public 管理_対象者数 As Integer
    Public 計画_対象者数 As Integer
    Public 提供_対象者数 As Integer

    '医療保険
    Public 医療_請求_対象者数 As Integer
    Public 医療_社保_対象者数 As Integer
    Public 医療_国保_対象者数 As Integer
    Public 医療_後期高齢者_対象者数 As Integer

    ''' <summary>The job's clients (not a column).</summary>
    Public Property 請求JOB_利用者List As cデータ_請求手順_利用者別()

    Public Sub New()
        Me.New(Nothing, TBL_NAME)
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Writes the job and then replaces its client rows by 請求JOB_利用者List, each under the job's
    ''' 作成番号.
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False
        If 請求JOB_利用者List Is Nothing Then Return True

        Delete利用者別(adoObj, 作成番号)
        For Each d In 請求JOB_利用者List
            If d Is Nothing Then Continue For
            d.作成番号 = 作成番号
            adoObj.GetRs_Update(TBL_NAME_利用者別, "[更新キー] Is Null")
            If Not d.SaveData_Ado(adoObj, True) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Deleting a job deletes its client rows too.</summary>
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If Not MyBase.DeleteData_Ado(adoObj) Then Return False
        Delete利用者別(adoObj, 作成番号)
        Return True
    End Function

    ''' <summary>Deletes (logically) the client rows of the job i作成番号.</summary>
    Private Shared Sub Delete利用者別(ByVal adoObj As cAdo, ByVal i作成番号 As Integer)
        Dim now As Date = fc.d日付関係.当日(False)
        adoObj.ExecCmd(String.Format("Update [{0}] Set [レコード削除情報] = @now, [レコード更新情報] = @now Where [作成番号] = @no And [レコード削除情報] Is Null", TBL_NAME_利用者別),
                       True, False, False,
                       New SqlClient.SqlParameter() {New SqlClient.SqlParameter("@now", now), New SqlClient.SqlParameter("@no", i作成番号)})
    End Sub

    ''' <summary>Deletes every saved job of every month, with their client rows.</summary>
    Public Function DeleteAllJob() As Boolean
        Return fc.AdoObj_Upd.LockありのDB更新(
            Function(adoObj As cAdo) As Boolean
                For Each row In New SelectUpdate(TBL_NAME_利用者別, "", adoObj)
                    row.Delete()
                Next
                For Each row In New SelectUpdate(TBL_NAME, "", adoObj)
                    row.Delete()
                Next
                Return True
            End Function)
    End Function
End Class
