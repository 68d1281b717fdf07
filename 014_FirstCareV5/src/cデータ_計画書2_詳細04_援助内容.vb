' Defines two levels of a plan document as a tree of database rows: each 援助内容 row owns a list of
' サービス種別 rows, and each サービス種別 row is a leaf with no children. Each row carries its ancestors'
' detail numbers along with the user and plan keys. Loading an 援助内容 row also loads its サービス種別 rows
' by that full key. On save, a new or unnumbered row takes its own detail number from the database
' within its parent's scope, and an 援助内容 row then copies its numbers down to its children before
' they are saved.
Imports FCLib

Public Class cデータ_計画書2_詳細04_援助内容
    Inherits cデータ_計画書2Base
    Implements Iデータ_複数行入力クラス
    Public 課題_詳細番号 As Integer
    Public 長期目標_詳細番号 As Integer
    Public 短期目標_詳細番号 As Integer
    Public 援助内容_詳細番号 As Integer
    Public 表示順 As Integer
    Public サービス内容 As String

    ''' <summary>
    ''' Exposes 表示順 to the multi-row input interface, so sorting through the interface and saving
    ''' 表示順 both use the same value.
    ''' </summary>
    Public Property 表示用ソート番号 As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            Return Me.表示順
        End Get
        Set(value As Integer)
            Me.表示順 = value
        End Set
    End Property
    Public Overrides Property DetailNo As Integer
        Get
            Return Me.援助内容_詳細番号
        End Get
        Set(value As Integer)
            Me.援助内容_詳細番号 = value
        End Set
    End Property
    Public Property サービス種別List As New List(Of cデータ_計画書2_詳細05_サービス種別)
    Public Overrides ReadOnly Property ChildList As IList
        Get
            Return サービス種別List
        End Get
    End Property
    Public Property Bound_サービス内容 As String
        Get
            Return Me.サービス内容
        End Get
        Set(value As String)
            Me.サービス内容 = value
        End Set
    End Property

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_計画書2_詳細04_援助内容")
    End Sub
    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

        '項目追加
        Me.ModifyList("FK_計画_基準")
        Me.ModifyList("課題_詳細番号")
        Me.ModifyList("長期目標_詳細番号")
        Me.ModifyList("短期目標_詳細番号")
        Me.ModifyList("援助内容_詳細番号")
        Me.ModifyList("表示順")
        Me.ModifyList("FK_利用者")
    End Sub
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Copies the four ancestor numbers into the child but leaves the child's own サービス種別_詳細番号
    ''' alone, then lets the child pass them on to its own children. The child is assumed to be a
    ''' サービス種別 row. For that leaf class the loop does nothing, because EnumerateChildren is empty
    ''' and its renumbering method is empty.
    ''' </summary>
    Public Overrides Sub RenumberChild詳細番号(child As cデータ_計画書2Base)
        Dim c As cデータ_計画書2_詳細05_サービス種別 = child

        c.課題_詳細番号 = Me.課題_詳細番号
        c.長期目標_詳細番号 = Me.長期目標_詳細番号
        c.短期目標_詳細番号 = Me.短期目標_詳細番号
        c.援助内容_詳細番号 = Me.援助内容_詳細番号

        For Each gchild In child.EnumerateChildren()
            child.RenumberChild詳細番号(gchild)
        Next
    End Sub

    Public Overrides Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        Dim RtnBool As Boolean

        '基底クラス処理実行
        RtnBool = MyBase.LoadData_Ado(adoObj)

        ' Selects only the rows under this exact 援助内容 by the full composite key. Apostrophes in
        ' FK_利用者 are doubled so the value stays inside the quoted literal, and Nothing is treated
        ' as an empty string.
        Dim strWhere As String = String.Format("[FK_利用者] = '{0}' AND [FK_計画_基準] = {1} AND [課題_詳細番号] = {2} AND [長期目標_詳細番号] = {3} AND [短期目標_詳細番号] = {4} AND [援助内容_詳細番号] = {5}", If(Me.FK_利用者, "").Replace("'", "''"), Me.FK_計画_基準, Me.課題_詳細番号, Me.長期目標_詳細番号, Me.短期目標_詳細番号, Me.援助内容_詳細番号)
        ' Replaces the whole child list with rows ordered by 表示順. The query uses a separate cAdo
        ' instance, not adoObj.
        Me.サービス種別List = cデータ_基本.MakeList(Of cデータ_計画書2_詳細05_サービス種別)("T_サービス計画_居宅_計画書2_詳細05_サービス種別", strWhere, "[表示順]", "", New cAdo(False)).ToList()

        Return RtnBool
    End Function

    Public Overrides Function CreateChildWithDescendants() As cデータ_計画書2Base
        Dim newChild As New cデータ_計画書2_詳細05_サービス種別
        newChild.FK_計画_基準 = Me.FK_計画_基準
        newChild.FK_利用者 = Me.FK_利用者
        ' The keys and parent numbers must be set before the detail number below is worked out, so
        ' the new row sits under this 援助内容.
        RenumberChild詳細番号(newChild)
        ' Max runs over Integer? so that an empty list gives Nothing, which becomes 0 and then 1.
        ' For example, existing numbers 1 and 3 give 4.
        newChild.サービス種別_詳細番号 = Me.サービス種別List.Max(Function(i) CType(i.サービス種別_詳細番号, Integer?)).GetValueOrDefault + 1


        ' The leaf's CreateChildWithDescendants returns Nothing, so this call adds nothing.
        newChild.AddNewChildWithDescendants()
        Return newChild
    End Function
    ''' <summary>
    ''' Sets 表示順 to 1 through n by list position. For example, after a reorder three rows get 1, 2
    ''' and 3.
    ''' </summary>
    Public Sub SetDetailソート番号()
        For iCol As Integer = 0 To Me.サービス種別List.Count - 1
            Dim clm As cデータ_計画書2_詳細05_サービス種別 = Me.サービス種別List.Item(iCol)
            clm.表示用ソート番号 = iCol + 1
        Next
    End Sub


    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        Dim rtn As Boolean
        rtn = MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)

        Return rtn
    End Function
    ''' <summary>
    ''' When the row is new or still numbered 0, it takes 援助内容_詳細番号 from the database, scoped to the
    ''' same user, plan, 課題, 長期目標 and 短期目標. It then pushes the number down so the children carry it
    ''' when SaveDataHierarchyWithNewFk saves them after this row.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        If Me.NeedNewDetailNo(isNew) Then
            Dim strWhere As String = String.Format("[FK_利用者] = '{0}' AND [FK_計画_基準] = {1} AND [課題_詳細番号] = {2} AND [長期目標_詳細番号] = {3} AND [短期目標_詳細番号] = {4}", If(Me.FK_利用者, "").Replace("'", "''"), Me.FK_計画_基準, Me.課題_詳細番号, Me.長期目標_詳細番号, Me.短期目標_詳細番号)
            Me.援助内容_詳細番号 = Get最大_計画基準番号_改(adoObj, Me.SQL_TblName, "援助内容_詳細番号", True, strWhere)
            For Each child In Me.EnumerateChildren()
                Me.RenumberChild詳細番号(child)
            Next
        End If
        Return True
    End Function
End Class

''' <summary>
''' Leaf row under an 援助内容 row. It holds the service fields, its own detail number, and an
''' evaluation detail that can be attached.
''' </summary>
Public Class cデータ_計画書2_詳細05_サービス種別
    Inherits cデータ_計画書2Base
    Implements Iデータ_複数行入力クラス
    Public 課題_詳細番号 As Integer
    Public 長期目標_詳細番号 As Integer
    Public 短期目標_詳細番号 As Integer
    Public 援助内容_詳細番号 As Integer
    Public サービス種別_詳細番号 As Integer
    Public 表示順 As Integer
    Public 保険対象 As String
    Public サービス種別 As String
    Public 提供事業所 As String
    Public 頻度 As String
    Public 期間 As String
    ''' <summary>
    ''' Set only through Include評価表詳細.
    ''' </summary>
    Private m評価表詳細 As cデータ_計画書_評価表_詳細
    Public Property 表示用ソート番号 As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            Return Me.表示順
        End Get
        Set(value As Integer)
            Me.表示順 = value
        End Set
    End Property
    Public Overrides Property DetailNo As Integer
        Get
            Return Me.サービス種別_詳細番号
        End Get
        Set(value As Integer)
            Me.サービス種別_詳細番号 = value
        End Set
    End Property
    Public Property Bound_保険対象 As String
        Get
            Return Me.保険対象
        End Get
        Set(value As String)
            Me.保険対象 = value
        End Set
    End Property
    Public Property Bound_サービス種別 As String
        Get
            Return Me.サービス種別
        End Get
        Set(value As String)
            Me.サービス種別 = value
        End Set
    End Property
    Public Property Bound_提供事業所 As String
        Get
            Return Me.提供事業所
        End Get
        Set(value As String)
            Me.提供事業所 = value
        End Set
    End Property
    Public Property Bound_頻度 As String
        Get
            Return Me.頻度
        End Get
        Set(value As String)
            Me.頻度 = value
        End Set
    End Property
    Public Property Bound_期間 As String
        Get
            Return Me.期間
        End Get
        Set(value As String)
            Me.期間 = value
        End Set
    End Property
    ''' <summary>
    ''' Reads through 評価表詳細, so Include評価表詳細 must have supplied a value before this property is
    ''' read.
    ''' </summary>
    Public ReadOnly Property Bound_評価表_結果 As String
        Get
            Return Me.評価表詳細.結果
        End Get
    End Property
    Public ReadOnly Property Bound_評価表_コメント As String
        Get
            Return Me.評価表詳細.コメント
        End Get
    End Property

    ''' <summary>
    ''' Returning Nothing makes child enumeration empty. The base class's delete loop and
    ''' hierarchical save therefore do nothing beyond this row.
    ''' </summary>
    Public Overrides ReadOnly Property ChildList As IList
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property 評価表詳細 As cデータ_計画書_評価表_詳細
        Get
            Return Me.m評価表詳細
        End Get
    End Property
    Public Property 評価表詳細Included As Boolean = False

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_計画書2_詳細05_サービス種別")
    End Sub
    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

        '項目追加
        Me.ModifyList("FK_計画_基準")
        Me.ModifyList("課題_詳細番号")
        Me.ModifyList("長期目標_詳細番号")
        Me.ModifyList("短期目標_詳細番号")
        Me.ModifyList("援助内容_詳細番号")
        Me.ModifyList("サービス種別_詳細番号")
        Me.ModifyList("表示順")
        Me.ModifyList("FK_利用者")
    End Sub
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function


    Public Overrides Function CreateChildWithDescendants() As cデータ_計画書2Base
        Return Nothing
    End Function

    Public Overrides Sub RenumberChild詳細番号(child As cデータ_計画書2Base)

    End Sub
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        If Me.NeedNewDetailNo(isNew) Then
            ' The scope includes 援助内容_詳細番号, so numbering restarts under each parent 援助内容 row.
            Dim strWhere As String = String.Format("[FK_利用者] = '{0}' AND [FK_計画_基準] = {1} AND [課題_詳細番号] = {2} AND [長期目標_詳細番号] = {3} AND [短期目標_詳細番号] = {4} AND [援助内容_詳細番号] = {5}", If(Me.FK_利用者, "").Replace("'", "''"), Me.FK_計画_基準, Me.課題_詳細番号, Me.長期目標_詳細番号, Me.短期目標_詳細番号, Me.援助内容_詳細番号)
            Me.サービス種別_詳細番号 = Get最大_計画基準番号_改(adoObj, Me.SQL_TblName, "サービス種別_詳細番号", True, strWhere)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Deletes the evaluation rows linked to this row first. This runs even when 更新キー is empty,
    ''' because the base override checks that key only after this call.
    ''' </summary>
    Public Overrides Function DeleteData(Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        cデータ_計画書_評価表_詳細.DeleteBy計画(Me)
        Return MyBase.DeleteData(defaultTblName, defaultUniqueKey)
    End Function
    Public Sub Include評価表詳細(c評価表_詳細 As cデータ_計画書_評価表_詳細)
        Me.m評価表詳細 = c評価表_詳細
        Me.評価表詳細Included = True
    End Sub
End Class
