Public MustInherit Class cデータ_計画書2Base
    Inherits cデータ_基本
    Public FK_計画_基準 As Integer
    Public FK_利用者 As String
    ''' <summary>
    ''' Identifies this in-memory object, not the record, and it is new after every construction or
    ''' reload.
    ''' </summary>
    Private ReadOnly mInstanceId As Guid = Guid.NewGuid()

    Public MustOverride Property DetailNo As Integer

    Public MustOverride ReadOnly Property ChildList As IList

    Public MustOverride Function CreateChildWithDescendants() As cデータ_計画書2Base
    Public MustOverride Sub RenumberChild詳細番号(child As cデータ_計画書2Base)
    Public ReadOnly Property Bound_Self As cデータ_計画書2Base
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property Bound_InstanceId As String
        Get
            Return mInstanceId.ToString
        End Get
    End Property
    Sub New(ByRef itemList As List(Of cItemData), dbTableName As String)
        MyBase.New(itemList, dbTableName)
    End Sub

    ''' <summary>
    ''' Returns Nothing for a leaf and leaves ChildList unchanged.
    ''' </summary>
    Public Function AddNewChildWithDescendants() As cデータ_計画書2Base
        Dim newChild = Me.CreateChildWithDescendants

        If newChild Is Nothing Then Return Nothing

        Me.ChildList.Add(newChild)

        Return newChild
    End Function
    Public Function InsertNewChildWithDescendants(index As Integer) As cデータ_計画書2Base
        Dim newChild = Me.CreateChildWithDescendants

        If newChild Is Nothing Then Return Nothing

        Me.ChildList.Insert(index, newChild)

        Return newChild
    End Function

    Public Function EnumerateChildren() As IEnumerable(Of cデータ_計画書2Base)
        If Me.ChildList Is Nothing Then Return Enumerable.Empty(Of cデータ_計画書2Base)()

        Return Me.ChildList.Cast(Of cデータ_計画書2Base)()
    End Function
    ''' <summary>
    ''' All direct children come first, then each child's whole subtree in turn.
    ''' </summary>
    Public Function EnumerateDescendants() As IEnumerable(Of cデータ_計画書2Base)
        If Me.ChildList Is Nothing Then Return Enumerable.Empty(Of cデータ_計画書2Base)()

        Dim listChildren As IEnumerable(Of cデータ_計画書2Base) = Me.ChildList.Cast(Of cデータ_計画書2Base)()
        Return listChildren.Concat(listChildren.SelectMany(Function(c) c.EnumerateDescendants))
    End Function
    ''' <summary>
    ''' Matches by reference and searches depth-first. Returns Nothing when item is not below this
    ''' node, including item = Me.
    ''' </summary>
    Public Function FindParent(item As cデータ_計画書2Base) As cデータ_計画書2Base
        For Each child As cデータ_計画書2Base In Me.EnumerateChildren()
            If child Is item Then Return Me

            Dim returnValue = child.FindParent(item)
            If returnValue IsNot Nothing Then Return returnValue
        Next

        Return Nothing
    End Function
    Public Overrides Function DeleteData(Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        'キーが作成されていないデータ（追加直後に削除ボタン押下）では、子の削除もスキップする
        If Me.更新キー = "" Then Return True

        ' Children are deleted before this row. The first failing child stops the loop, and this
        ' row is not deleted.
        For Each child As cデータ_計画書2Base In Me.EnumerateChildren()
            If child.DeleteData("", "") = False Then
                Return False
            End If
        Next
        Return MyBase.DeleteData(defaultTblName, defaultUniqueKey)
    End Function

    Public Function SaveDataHierarchyWithNewFk(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        ' The parent is saved first so its FK values are final before they are copied down. A
        ' child with an empty 更新キー is saved as new. The first failure ends the loop.
        Dim ret = Me.SaveData(isNew, defaultTblName, defaultUniqueKey)
        If ret Then
            For Each child As cデータ_計画書2Base In Me.EnumerateChildren
                child.FK_計画_基準 = Me.FK_計画_基準
                child.FK_利用者 = Me.FK_利用者

                If Not child.SaveDataHierarchyWithNewFk(String.IsNullOrEmpty(child.更新キー), "", "") Then
                    Return False
                End If
            Next
        End If
        Return ret
    End Function

    ''' <summary>
    ''' 0 counts as never numbered.
    ''' </summary>
    Public Function NeedNewDetailNo(isNew As Boolean) As Boolean
        Return isNew OrElse Me.DetailNo = 0
    End Function
End Class
