''' <summary>
''' A row of the 訪問介護計画書's goal or service tree (援助目標 長期目標 → 短期目標, 援助内容 サービス区分 →
''' サービス内容). Each level keeps its children in ChildList; the rows are also related records of the
''' plan, created, copied and deleted with it by ExecuterOf計画書系_新規_複写_削除.
''' </summary>
Public MustInherit Class cデータ_訪問介護計画書Base
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有

    Public FK_計画基準 As Integer
    Public FK_利用者 As String

    ''' <summary>The children, or Nothing for a leaf.</summary>
    Public MustOverride ReadOnly Property ChildList As IList

    ''' <summary>A new child already holding one new row at every lower level; Nothing for a leaf.</summary>
    Public MustOverride Function CreateChildWithDescendants() As cデータ_訪問介護計画書Base

    Sub New(ByRef itemList As List(Of cItemData), dbTableName As String)
        MyBase.New(itemList, dbTableName)
    End Sub

    ''' <summary>Returns Nothing for a leaf and leaves ChildList unchanged.</summary>
    Public Function AddNewChildWithDescendants() As cデータ_訪問介護計画書Base
        Dim newChild = Me.CreateChildWithDescendants
        If newChild Is Nothing Then Return Nothing
        Me.ChildList.Add(newChild)
        Return newChild
    End Function

    Public Function EnumerateChildren() As IEnumerable(Of cデータ_訪問介護計画書Base)
        If Me.ChildList Is Nothing Then Return Enumerable.Empty(Of cデータ_訪問介護計画書Base)()
        Return Me.ChildList.Cast(Of cデータ_訪問介護計画書Base)()
    End Function

    ''' <summary>All direct children come first, then each child's whole subtree in turn.</summary>
    Public Function EnumerateDescendants() As IEnumerable(Of cデータ_訪問介護計画書Base)
        Dim listChildren = EnumerateChildren()
        Return listChildren.Concat(listChildren.SelectMany(Function(c) c.EnumerateDescendants))
    End Function

    ''' <summary>
    ''' Matches by reference and searches depth-first. Returns Nothing when item is not below this
    ''' node, including item = Me.
    ''' </summary>
    Public Function FindParent(item As cデータ_訪問介護計画書Base) As cデータ_訪問介護計画書Base
        For Each child In Me.EnumerateChildren()
            If child Is item Then Return Me
            Dim returnValue = child.FindParent(item)
            If returnValue IsNot Nothing Then Return returnValue
        Next
        Return Nothing
    End Function

    ''' <summary>Criteria matching this row's client and plan; the quotes of the client key are doubled.</summary>
    Protected Function Sql同じ計画() As String
        Return String.Format("[FK_利用者] = '{0}' AND [FK_計画基準] = {1}", Replace(FK_利用者, "'", "''"), FK_計画基準)
    End Function

#Region " 関連データ有 Interface 実装 "
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return CType(Activator.CreateInstance(Me.GetType), cデータ_基本)
    End Function

    ''' <summary>The row joins the new plan: its plan key and client are taken from the plan's 基本情報.</summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        Dim aParentData As Abstractデータ_提供サービス計画書_基本情報v5 = DirectCast(ParentData, Abstractデータ_提供サービス計画書_基本情報v5)
        FK_計画基準 = aParentData.PK_計画基準
        FK_利用者 = aParentData.FK_利用者
    End Sub
#End Region
End Class
