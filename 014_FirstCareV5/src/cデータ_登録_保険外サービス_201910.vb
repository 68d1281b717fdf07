' Concrete non-insurance service record for the M_登録情報_保険外サービス_201910 table, adding tax fields and
' a tax-inclusive price helper. Saving or deleting first goes through the base class and, only if
' that succeeds, refreshes the charge management information held by mCashManager.
Imports FCLib

Public Class cデータ_登録_保険外サービス_201910
    Inherits cデータ_登録_保険外サービスBase

    Public 税区分 As String
    Public 金額_本体 As Integer

    Public 課金単位名称 As String

    Public Sub New()
        Me.New(Nothing, "M_登録情報_保険外サービス_201910")
    End Sub

    ''' <summary>最終更新日時を保持したい場合：itemList = Nothing、tblNameを指定する。</summary>
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
    End Sub
    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then
        End If
        ' A failed base save returns False before the management information is touched.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False

#Region "管理情報_課金情報、Update"
        Call mCashManager.Update管理情報_課金情報(adoObj)
#End Region
        Return True
    End Function


    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If Not MyBase.DeleteData_Ado(adoObj) Then Return False

#Region "管理情報_課金情報、Update"
        Call mCashManager.Update管理情報_課金情報(adoObj)
#End Region
        Return True
    End Function

    ''' <summary>
    ''' 税込金額計算
    ''' </summary>
    ''' <param name="i税区分"></param>
    ''' <param name="i本体単価"></param>
    ''' <returns></returns>
    Public Shared Function calc税込み金額計算_税区分指定(i税区分 As String, i本体単価 As Integer) As Integer
        ' Only the exact strings "課税" and "軽減税率" add tax. Any other value, including "非課税" or
        ' Nothing, returns the body price unchanged, e.g. ("非課税", 1000) gives 1000.
        Dim wRtn As Integer
        wRtn = 0

        If i税区分 = "課税" Then
            wRtn = mCashManager.m初期値情報.Calc税込金額(i本体単価)

        ElseIf i税区分 = "軽減税率" Then
            wRtn = mCashManager.m初期値情報.Calc軽減税込金額(i本体単価)
        Else
            wRtn = i本体単価
        End If
        Return wRtn
    End Function

End Class
