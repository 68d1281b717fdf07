Imports FCLib

''' <summary>
''' One row of one issue and goal (課題と目標) of a welfare equipment rental plan, with how far the goal was reached, T_サービス計画_提供_福祉用具貸与個別援助計画書_課題と目標.
''' Saved like the selected-equipment row: a row flagged _is削除 is deleted, a new row gets its
''' key in the lock step. _現在行 is its row on screen.
''' </summary>
Public Class cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標
    Inherits cデータ_基本
    Public PK_福祉用具貸与計画書_課題と目標 As Integer
    Public FK_福祉用具貸与計画書 As Integer
    Public 表示SEQ番号 As Integer

    Public FK_利用者 As String
    Public 利用者_氏名 As String
    Public 生活全般の課題_ニーズ_福祉用具が必要な理由 As String
    Public 福祉用具利用目標 As String
    Public 達成度 As String
    Public 達成状況詳細 As String

    ''' <summary>並び替え用｜現在行（画面の行、1から）</summary>
    Public Property _現在行 As Integer
    Public Property _is削除 As Boolean
    ''' <summary>True:新規行を追加した直後で保存がまだのため、空行のまま残っている行、保存前に取り除くための目印</summary>
    Public Property _is空行のため保存前に削除 As Boolean

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_提供_福祉用具貸与個別援助計画書_課題と目標")
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then PK_福祉用具貸与計画書_課題と目標 = Get最大_計画基準番号_改(adoObj, Me.SQL_TblName, "PK_福祉用具貸与計画書_課題と目標", True, "")
        Return True
    End Function

    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        If _is削除 Then
            ' A row never stored has nothing to delete.
            If 更新キー = "" Then Return True
            adoObj.GetRs_Update(SQL_TblName, mV4_Ado.SQL_検索_更新キー(更新キー))
            Return MyBase.DeleteData_Ado(adoObj)
        End If
        If isNew Then
            更新キー = ""
            adoObj.GetRs_Update(SQL_TblName, "[更新キー] Is Null")
        Else
            adoObj.GetRs_Update(SQL_TblName, mV4_Ado.SQL_検索_更新キー(更新キー))
        End If
        Return MyBase.SaveData_Ado(adoObj, isNew)
    End Function
End Class
