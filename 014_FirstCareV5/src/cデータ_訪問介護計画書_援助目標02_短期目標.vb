''' <summary>
''' A short-term goal under a long-term goal of the 訪問介護計画書 (leaf of the 援助目標 tree); the
''' parent is the long-term goal with the same 長期目標_詳細番号.
''' </summary>
Public Class cデータ_訪問介護計画書_援助目標02_短期目標
    Inherits cデータ_訪問介護計画書Base

    Public 長期目標_詳細番号 As Integer
    Public 短期目標_詳細番号 As Integer
    Public 表示順 As Integer
    Public 短期目標 As String
    Public 短期目標_期間 As String

    Public Overrides ReadOnly Property ChildList As IList
        Get
            Return Nothing
        End Get
    End Property

    Public Property 表示用ソート番号 As Integer
        Get
            Return 表示順
        End Get
        Set(value As Integer)
            表示順 = value
        End Set
    End Property

    Public Property Bound_短期目標 As String
        Get
            Return 短期目標
        End Get
        Set(value As String)
            短期目標 = value
        End Set
    End Property
    Public Property Bound_短期目標_期間 As String
        Get
            Return 短期目標_期間
        End Get
        Set(value As String)
            短期目標_期間 = value
        End Set
    End Property

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_提供_訪問介護計画書_援助目標02_短期目標")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList(NameOf(FK_計画基準))
        ModifyList(NameOf(FK_利用者))
        ModifyList(NameOf(長期目標_詳細番号))
        ModifyList(NameOf(短期目標_詳細番号))
        ModifyList(NameOf(表示順))
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Public Overrides Function CreateChildWithDescendants() As cデータ_訪問介護計画書Base
        Return Nothing
    End Function
End Class
