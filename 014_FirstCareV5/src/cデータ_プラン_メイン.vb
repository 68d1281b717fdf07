''' <summary>
''' Holds one plan record: its key, the user key, the target year-month and the plan state. The
''' parameterless constructor binds it to table T_予定管理_居宅月間 with no item list.
''' </summary>
Public Class cデータ_プラン_メイン
    Inherits cデータ_基本
    Public PK_プラン_メイン As String
    Public FK_利用者 As String
    Public ケアプラン_対象年月 As Integer
    Public ケアプラン_状態 As String
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    Public Sub New()
        MyClass.New(Nothing, "T_予定管理_居宅月間")

    End Sub

    Public Sub New(ByRef itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)


    End Sub

End Class
