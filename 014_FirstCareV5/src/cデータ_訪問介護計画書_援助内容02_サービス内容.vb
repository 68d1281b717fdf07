''' <summary>
''' A service content under a service category of the 訪問介護計画書 (leaf of the 援助内容 tree); the
''' parent is the category with the same サービス区分_詳細番号.
''' </summary>
Public Class cデータ_訪問介護計画書_援助内容02_サービス内容
    Inherits cデータ_訪問介護計画書Base

    Public サービス区分_詳細番号 As Integer
    Public サービス内容_詳細番号 As Integer
    Public 表示順 As Integer
    Public サービス内容 As String
    Public 所要時間 As String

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

    Public Property Bound_サービス内容 As String
        Get
            Return サービス内容
        End Get
        Set(value As String)
            サービス内容 = value
        End Set
    End Property
    Public Property Bound_所要時間 As String
        Get
            Return 所要時間
        End Get
        Set(value As String)
            所要時間 = value
        End Set
    End Property

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_提供_訪問介護計画書_援助内容02_サービス内容")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList(NameOf(FK_計画基準))
        ModifyList(NameOf(FK_利用者))
        ModifyList(NameOf(サービス区分_詳細番号))
        ModifyList(NameOf(サービス内容_詳細番号))
        ModifyList(NameOf(表示順))
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Public Overrides Function CreateChildWithDescendants() As cデータ_訪問介護計画書Base
        Return Nothing
    End Function
End Class
