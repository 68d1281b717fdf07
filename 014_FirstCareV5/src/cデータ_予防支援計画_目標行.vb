''' <summary>
''' Holds one goal detail row of a prevention support plan, keyed like the other detail rows. The
''' parameterless constructor binds it to its fixed table, and the multi-row sort number is kept in
''' 目標_詳細番号 itself.
''' </summary>
Public Class cデータ_予防支援計画_目標行
    Inherits cデータ_基本
    Implements Iデータ_複数行入力クラス

    Public FK_計画_基準 As Integer
    Public 計画書番号 As Integer
    Public 計画変更日 As Date
    Public FK_利用者 As String
    Public 姓名 As String
    Public 基本_詳細番号 As Integer
    Public 目標_詳細番号 As Integer
    Public 課題 As String
    Public 具体策 As String
    Public 意向 As String
    Public 目標 As String

    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    Sub New()
        Me.New(Nothing, "T_サービス計画_予防_支援計画表04_詳細_目標")
    End Sub

    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)

        ' Only the plan keys, the user fields and the row's detail number go through ModifyList.
        Me.ModifyList("FK_計画_基準")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("姓名")
        Me.ModifyList("計画書番号")
        Me.ModifyList("計画変更日")
        Me.ModifyList("基本_詳細番号")
        Me.ModifyList("目標_詳細番号")
    End Sub

    ''' <summary>
    ''' Setting this changes 目標_詳細番号, so reordering rows renumbers them.
    ''' </summary>
    Public Property 表示用ソート番号 As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            Return Me.目標_詳細番号
        End Get
        Set(value As Integer)
            Me.目標_詳細番号 = value
        End Set
    End Property

End Class
