''' <summary>
''' Support-content block of a 通所介護計画書 (T_サービス計画_提供_通所介護計画書03_援助内容): three
''' item/content/caution triples, one row per plan, loaded and saved by
''' cデータ_提供サービス計画書_通所介護計画書 on its own adoObj.
''' </summary>
Public Class cデータ_提供サービス計画書_通所介護_援助内容
    Inherits cデータ_基本

    Public FK_計画基準 As Integer
    Public 計画書番号 As Integer
    Public FK_利用者 As String
    Public 利用者_氏名 As String

    Public 項目1 As String
    Public 内容1 As String
    Public 留意事項1 As String
    Public 項目2 As String
    Public 内容2 As String
    Public 留意事項2 As String
    Public 項目3 As String
    Public 内容3 As String
    Public 留意事項3 As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New()
        MyClass.New(Nothing, "T_サービス計画_提供_通所介護計画書03_援助内容")
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_計画基準")
        ModifyList("計画書番号")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")
    End Sub
End Class
