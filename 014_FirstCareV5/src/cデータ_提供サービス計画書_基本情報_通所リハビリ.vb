''' <summary>
''' 基本情報 of a 通所リハビリ plan: the shared plan header of T_サービス計画_提供_基本情報 with its three
''' 利用者状況記録 sheets, created, copied and deleted with it (Abstractデータ_提供サービス計画書_基本情報v5).
''' </summary>
Public Class cデータ_提供サービス計画書_基本情報_通所リハビリ
    Inherits Abstractデータ_提供サービス計画書_基本情報v5

    Public Sub New()
        MyBase.New(Nothing, "T_サービス計画_提供_基本情報")
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
    End Sub
End Class
