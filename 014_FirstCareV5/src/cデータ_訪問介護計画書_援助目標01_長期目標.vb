''' <summary>
''' A long-term goal of the 訪問介護計画書 (top of the 援助目標 tree); its short-term goals share its
''' 長期目標_詳細番号.
''' </summary>
Public Class cデータ_訪問介護計画書_援助目標01_長期目標
    Inherits cデータ_訪問介護計画書Base

    Public 長期目標_詳細番号 As Integer
    Public 表示順 As Integer
    Public 長期目標 As String
    Public 長期目標_期間 As String

    Public Property 短期目標List As New List(Of cデータ_訪問介護計画書_援助目標02_短期目標)

    Public Overrides ReadOnly Property ChildList As IList
        Get
            Return 短期目標List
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

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_提供_訪問介護計画書_援助目標01_長期目標")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList(NameOf(FK_計画基準))
        ModifyList(NameOf(FK_利用者))
        ModifyList(NameOf(長期目標_詳細番号))
        ModifyList(NameOf(表示順))
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    ''' <summary>A new long-term goal holding one new short-term goal, so it never starts empty.</summary>
    Public Shared Function CreateWithDescendants(iFK_計画基準 As Integer, iFK_利用者 As String) As cデータ_訪問介護計画書_援助目標01_長期目標
        Dim answer As New cデータ_訪問介護計画書_援助目標01_長期目標
        answer.FK_計画基準 = iFK_計画基準
        answer.FK_利用者 = iFK_利用者
        answer.AddNewChildWithDescendants()
        Return answer
    End Function

    ''' <summary>The child carries this goal's keys; its own number is the next free one in the list (1 when empty).</summary>
    Public Overrides Function CreateChildWithDescendants() As cデータ_訪問介護計画書Base
        Dim newItem As New cデータ_訪問介護計画書_援助目標02_短期目標()
        newItem.FK_計画基準 = Me.FK_計画基準
        newItem.FK_利用者 = Me.FK_利用者
        newItem.長期目標_詳細番号 = Me.長期目標_詳細番号
        newItem.短期目標_詳細番号 = Me.短期目標List.Max(Function(i) CType(i.短期目標_詳細番号, Integer?)).GetValueOrDefault() + 1
        Return newItem
    End Function

    ''' <summary>Rewrites 表示順 of the short-term goals as their 1-based list position.</summary>
    Public Sub SetDetailソート番号()
        For index = 0 To Me.短期目標List.Count - 1
            Me.短期目標List(index).表示用ソート番号 = index + 1
        Next
    End Sub

    ''' <summary>The short-term goals of the same plan and goal number follow the row, in 表示順 order.</summary>
    Public Overrides Function LoadData_Ado(adoObj As FCLib.cAdo) As Boolean
        Dim answer = MyBase.LoadData_Ado(adoObj)
        Me.短期目標List = cデータ_基本.MakeList(Of cデータ_訪問介護計画書_援助目標02_短期目標)(
                                "T_サービス計画_提供_訪問介護計画書_援助目標02_短期目標",
                                Sql同じ計画() & String.Format(" AND [長期目標_詳細番号] = {0}", 長期目標_詳細番号),
                                "[表示順]", "", New FCLib.cAdo(False)).ToList
        Return answer
    End Function
End Class
