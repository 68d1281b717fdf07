''' <summary>
''' A service category of the 訪問介護計画書 (top of the 援助内容 tree): the category, when and by whom
''' it is given; its service contents share its サービス区分_詳細番号. Instructions and evaluations
''' point at it through サービス区分_関連付番号.
''' </summary>
Public Class cデータ_訪問介護計画書_援助内容01_サービス区分
    Inherits cデータ_訪問介護計画書Base

    Public サービス区分_詳細番号 As Integer
    Public サービス区分_関連付番号 As Integer
    Public 表示順 As Integer
    Public サービス区分 As String
    Public サービス名称 As String
    Public 留意事項 As String
    Public 派遣曜日 As String
    Public 訪問予定ヘルパー As String
    Public サービス提供時間 As String

    Public Property サービス内容List As New List(Of cデータ_訪問介護計画書_援助内容02_サービス内容)

    Public Overrides ReadOnly Property ChildList As IList
        Get
            Return サービス内容List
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

    Public Property Bound_サービス区分 As String
        Get
            Return サービス区分
        End Get
        Set(value As String)
            サービス区分 = value
        End Set
    End Property
    Public Property Bound_サービス名称 As String
        Get
            Return サービス名称
        End Get
        Set(value As String)
            サービス名称 = value
        End Set
    End Property
    Public Property Bound_訪問予定ヘルパー As String
        Get
            Return 訪問予定ヘルパー
        End Get
        Set(value As String)
            訪問予定ヘルパー = value
        End Set
    End Property
    Public Property Bound_派遣曜日 As String
        Get
            Return 派遣曜日
        End Get
        Set(value As String)
            派遣曜日 = value
        End Set
    End Property
    Public Property Bound_サービス提供時間 As String
        Get
            Return サービス提供時間
        End Get
        Set(value As String)
            サービス提供時間 = value
        End Set
    End Property

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_提供_訪問介護計画書_援助内容01_サービス区分")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList(NameOf(FK_計画基準))
        ModifyList(NameOf(FK_利用者))
        ModifyList(NameOf(サービス区分_詳細番号))
        ModifyList(NameOf(サービス区分_関連付番号))
        ModifyList(NameOf(表示順))
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    ''' <summary>A new category holding one new service content, so it never starts empty.</summary>
    Public Shared Function CreateWithDescendants(iFK_計画基準 As Integer, iFK_利用者 As String) As cデータ_訪問介護計画書_援助内容01_サービス区分
        Dim answer As New cデータ_訪問介護計画書_援助内容01_サービス区分
        answer.FK_計画基準 = iFK_計画基準
        answer.FK_利用者 = iFK_利用者
        answer.AddNewChildWithDescendants()
        Return answer
    End Function

    ''' <summary>The child carries this category's keys; its own number is the next free one in the list (1 when empty).</summary>
    Public Overrides Function CreateChildWithDescendants() As cデータ_訪問介護計画書Base
        Dim newItem As New cデータ_訪問介護計画書_援助内容02_サービス内容()
        newItem.FK_計画基準 = Me.FK_計画基準
        newItem.FK_利用者 = Me.FK_利用者
        newItem.サービス区分_詳細番号 = Me.サービス区分_詳細番号
        newItem.サービス内容_詳細番号 = Me.サービス内容List.Max(Function(i) CType(i.サービス内容_詳細番号, Integer?)).GetValueOrDefault() + 1
        Return newItem
    End Function

    ''' <summary>Rewrites 表示順 of the service contents as their 1-based list position.</summary>
    Public Sub SetDetailソート番号()
        For index = 0 To Me.サービス内容List.Count - 1
            Me.サービス内容List(index).表示用ソート番号 = index + 1
        Next
    End Sub

    ''' <summary>The service contents of the same plan and category number follow the row, in 表示順 order.</summary>
    Public Overrides Function LoadData_Ado(adoObj As FCLib.cAdo) As Boolean
        Dim answer = MyBase.LoadData_Ado(adoObj)
        Me.サービス内容List = cデータ_基本.MakeList(Of cデータ_訪問介護計画書_援助内容02_サービス内容)(
                                "T_サービス計画_提供_訪問介護計画書_援助内容02_サービス内容",
                                Sql同じ計画() & String.Format(" AND [サービス区分_詳細番号] = {0}", サービス区分_詳細番号),
                                "[表示順]", "", New FCLib.cAdo(False)).ToList
        Return answer
    End Function
End Class
