''' <summary>
''' Holds one record of the T_サービス計画_提供_利用者状況記録3 table: plan keys, user name, and three free-text
''' items on health, hospital visits and family care. It follows the same
''' create-then-fill-from-parent sequence as cデータ_提供サービス計画書_利用者状況記録2.
''' </summary>
Public Class cデータ_提供サービス計画書_利用者状況記録3
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有

    Public FK_計画基準 As Integer
    Public 計画書番号 As Integer
    Public サービス区分 As Integer
    Public FK_利用者 As String
    Public 利用者_氏名 As String
    Public 健康状態 As String
    Public 通院状況 As String
    Public 家族の介護方法 As String
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    Sub New()
        MyClass.New(Nothing, "T_サービス計画_提供_利用者状況記録3")
    End Sub

    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_計画基準")
        ModifyList("計画書番号")
        ModifyList("サービス区分")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")
    End Sub

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        ' The parameterless constructor fixes the table name, so every instance returned here
        ' targets the 記録3 table.
        Return New cデータ_提供サービス計画書_利用者状況記録3
    End Function
    Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        With DirectCast(ParentData, Abstractデータ_提供サービス計画書_基本情報v5)
            Me.サービス区分 = .サービス区分
            ' Copied from the parent's PK_計画基準, linking this row to that plan.
            Me.FK_計画基準 = .PK_計画基準
            Me.計画書番号 = .計画書番号
            Me.FK_利用者 = .FK_利用者
            Me.利用者_氏名 = .利用者_氏名
        End With

    End Sub
End Class
