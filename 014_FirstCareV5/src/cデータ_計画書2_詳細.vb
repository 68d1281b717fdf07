' Defines rows for a flat sheet table and for a four-level tree 課題 → 長期目標 → 短期目標 → 援助内容, where
' each level stores the detail numbers of all its ancestors plus its own. Loading runs top-down:
' each level loads itself, then fills its child list from the next table, filtered by user key,
' plan key and its own number chain and ordered by 表示順. After loading, it drops children whose own
' child list is empty. Creating and saving push a level's numbers down through RenumberChild詳細番号
' so descendants keep matching keys, and SetDetailソート番号 rewrites 表示順 from list position.
Imports FCLib

''' <summary>
''' Flat row type in table mAdo.TBL_KEIKAKUSYO_2, whose 計画書2番号 also serves as the display sort
''' number for multi-row input.
''' </summary>
Public Class cデータ_計画書2_詳細
    Inherits cデータ_基本
    Implements Iデータ_複数行入力クラス
    Public 姓名 As String
    Public FK_利用者 As String
    Public FK_計画_基準 As Integer
    Public 計画書2番号 As Integer
    Public 課題_見出し As String
    Public 課題 As String
    Public 長期目標 As String
    Public 長期目標_期間 As String
    Public 短期目標 As String
    Public 短期目標_期間 As String
    Public サービス内容 As String
    Public サービス種別 As String
    Public 提供事業所 As String
    Public 頻度 As String
    Public 期間 As String
    Public Overrides Function ToString() As String
        Return $"ソート番号:{計画書2番号}　FK_計画_基準:{FK_計画_基準}"
    End Function

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function


    Public Sub New()
        ' The parameterless constructor goes through the main constructor with no item list and
        ' this table name, so the ModifyList calls below run for every instance.
        Me.New(Nothing, mAdo.TBL_KEIKAKUSYO_2)
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ' Passes the key and name fields to ModifyList; each class below does the same with its
        ' own level's key and numbering fields.
        ModifyList(NameOf(FK_計画_基準))
        ModifyList(NameOf(FK_利用者))
        ModifyList(NameOf(姓名))
        ModifyList(NameOf(計画書2番号))
    End Sub
    ''' <summary>
    ''' Display order is an alias for 計画書2番号, so renumbering through the interface also changes the
    ''' stored sheet number.
    ''' </summary>
    Public Property 表示用ソート番号 As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            Return 計画書2番号
        End Get
        Set(value As Integer)
            計画書2番号 = value
        End Set
    End Property

End Class

''' <summary>
''' Top level of the tree: one 課題 row, identified by user key, plan key and 課題_詳細番号, that owns its
''' 長期目標 rows.
''' </summary>
Public Class cデータ_計画書2_詳細01_課題
    Inherits cデータ_計画書2Base
    Implements Iデータ_複数行入力クラス
    Public 課題_詳細番号 As Integer
    Public 表示順 As Integer
    Public 姓名 As String
    Public 課題 As String

    Public Overrides Function ToString() As String
        Return $"ソート番号:{表示用ソート番号}　FK_計画_基準:{FK_計画_基準}"
    End Function

    ''' <summary>
    ''' Display order maps to 表示順 here, unlike the flat class, while DetailNo maps to this level's
    ''' own detail number.
    ''' </summary>
    Public Property 表示用ソート番号 As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            Return 表示順
        End Get
        Set(value As Integer)
            表示順 = value
        End Set
    End Property

    Public Overrides Property DetailNo As Integer
        Get
            Return 課題_詳細番号
        End Get
        Set(value As Integer)
            課題_詳細番号 = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty list, so enumeration and the Max in CreateChildWithDescendants never see
    ''' Nothing before a load; LoadData_Ado replaces the whole list.
    ''' </summary>
    Public Property 長期目標List As New List(Of cデータ_計画書2_詳細02_長期目標)

    Public Overloads Overrides ReadOnly Property ChildList As IList
        Get
            Return 長期目標List
        End Get
    End Property
    Public Property Bound_課題 As String
        Get
            Return 課題
        End Get
        Set(value As String)
            課題 = value
        End Set
    End Property

    ''' <summary>
    ''' Keys are set before AddNewChildWithDescendants because CreateChildWithDescendants copies
    ''' them from the parent row.
    ''' </summary>
    Public Shared Function CreateWithDescendants(iFK_計画_基準 As Integer, iFK_利用者 As String) As cデータ_計画書2_詳細01_課題
        Dim answer As New cデータ_計画書2_詳細01_課題
        answer.FK_計画_基準 = iFK_計画_基準
        answer.FK_利用者 = iFK_利用者
        answer.AddNewChildWithDescendants()
        Return answer
    End Function


    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function
    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_計画書2_詳細01_課題")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList(NameOf(FK_計画_基準))
        ModifyList(NameOf(課題_詳細番号))
        ModifyList(NameOf(表示順))
        ModifyList(NameOf(FK_利用者))
        ModifyList(NameOf(姓名))
    End Sub

    ''' <summary>
    ''' Casts the child to 長期目標, so any other type throws InvalidCastException. The number is copied
    ''' first and the recursion runs after, so grandchildren take the updated value: if this row
    ''' gets 課題_詳細番号 5, the child gets 5 and then passes 5 on to each 短期目標 and 援助内容 under it.
    ''' </summary>
    Public Overrides Sub RenumberChild詳細番号(child As cデータ_計画書2Base)
        With CType(child, cデータ_計画書2_詳細02_長期目標)
            .課題_詳細番号 = Me.課題_詳細番号
        End With

        For Each grandChild In child.EnumerateChildren
            child.RenumberChild詳細番号(grandChild)
        Next
    End Sub
    ''' <summary>
    ''' Loads this row through the base, then reloads 長期目標List using a separate cAdo(False). The
    ''' child query runs even when the base load returns False, and its outcome does not change the
    ''' returned value.
    ''' </summary>
    Public Overrides Function LoadData_Ado(adoObj As cAdo) As Boolean
        Dim answer = MyBase.LoadData_Ado(adoObj)
        ' Single quotes in FK_利用者 are doubled for the SQL literal; a Nothing user key becomes an
        ' empty literal ''.
        Dim criteria As String = $"[FK_利用者] = '{FK_利用者?.Replace("'", "''")}' AND [FK_計画_基準] = {FK_計画_基準} AND [課題_詳細番号] = {課題_詳細番号}"
        Me.長期目標List = cデータ_基本.MakeList(Of cデータ_計画書2_詳細02_長期目標)(
                                            "T_サービス計画_居宅_計画書2_詳細02_長期目標",
                                            criteria,
                                            "[表示順]",
                                            "",
                                            New cAdo(False)).ToList

        ' Walks backwards so RemoveAt does not shift indices still to be visited. Any 長期目標 whose
        ' 短期目標List is empty at this point is dropped, so a loaded 課題 holds only goals that have at
        ' least one short-term goal.
        For i As Integer = Me.長期目標List.Count - 1 To 0 Step -1
            If Not Me.長期目標List(i).短期目標List.Any Then
                Me.長期目標List.RemoveAt(i)
            End If
        Next

        Return answer
    End Function

    ''' <summary>
    ''' Its 長期目標_詳細番号 is one more than the highest in the in-memory list. Casting to Integer? makes
    ''' Max return Nothing on an empty list, so the first child gets 1; with existing 1 and 3, the
    ''' next gets 4. Numbers are set before AddNewChildWithDescendants because the next level copies
    ''' them from this child.
    ''' </summary>
    Public Overrides Function CreateChildWithDescendants() As cデータ_計画書2Base
        Dim newItem As New cデータ_計画書2_詳細02_長期目標()
        newItem.FK_計画_基準 = Me.FK_計画_基準
        newItem.FK_利用者 = Me.FK_利用者
        Me.RenumberChild詳細番号(newItem)
        newItem.長期目標_詳細番号 = Me.長期目標List.Max(Function(i) CType(i.長期目標_詳細番号, Integer?)).GetValueOrDefault() + 1
        newItem.AddNewChildWithDescendants()
        Return newItem
    End Function
    ''' <summary>
    ''' Rewrites 表示順 as the 1-based list position at this level and recursively below, so a list
    ''' reordered in memory saves in that order; three goals become 1, 2 and 3.
    ''' </summary>
    Public Sub SetDetailソート番号()
        For index = 0 To Me.長期目標List.Count - 1
            Dim item = Me.長期目標List(index)
            item.表示用ソート番号 = index + 1
            item.SetDetailソート番号()
        Next
    End Sub
    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        Return MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)
    End Function

    ''' <summary>
    ''' Runs within the save once the lock is taken. When NeedNewDetailNo asks for it, 課題_詳細番号 is
    ''' taken from Get最大_計画基準番号_改 over rows with the same user and plan. It is then copied to every
    ''' descendant so their keys still match. Returns True on either path.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        If Me.NeedNewDetailNo(isNew) Then
            Dim criteria As String = $"[FK_利用者] = '{FK_利用者?.Replace("'", "''")}' AND [FK_計画_基準] = {FK_計画_基準}"
            Me.課題_詳細番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, SQL_TblName, NameOf(課題_詳細番号), True, criteria)
            For Each child In Me.EnumerateChildren
                RenumberChild詳細番号(child)
            Next

        End If

        Return True
    End Function
    ''' <summary>
    ''' Falls back to Selected利用者Key when no user key is set, and refreshes 姓名 from the user's
    ''' current record before each save.
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        If String.IsNullOrEmpty(FK_利用者) Then
            FK_利用者 = Selected利用者Key
        End If
        姓名 = Get利用者情報(FK_利用者).simei
        ' Update管理情報_利用者基本 runs only after the base save succeeds; a failed save returns False
        ' without calling it.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then
            Return False
        Else
            Update管理情報_利用者基本(adoObj, FK_利用者, False)
            Return True
        End If


    End Function
    ''' <summary>
    ''' Same pattern as saving: Update管理情報_利用者基本 runs only after a successful base delete.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If Not MyBase.DeleteData_Ado(adoObj) Then
            Return False
        Else
            Update管理情報_利用者基本(adoObj, FK_利用者, False)
            Return True
        End If
    End Function

End Class
''' <summary>
''' Second level: keyed by 課題_詳細番号 plus its own 長期目標_詳細番号, owning its 短期目標 rows.
''' </summary>
Public Class cデータ_計画書2_詳細02_長期目標
    Inherits cデータ_計画書2Base
    Implements Iデータ_複数行入力クラス

    Public 課題_詳細番号 As Integer
    Public 長期目標_詳細番号 As Integer
    Public 表示順 As Integer
    Public 長期目標 As String
    Public 長期目標_期間 As String
    Public Property 表示用ソート番号 As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            Return 表示順
        End Get
        Set(value As Integer)
            表示順 = value
        End Set
    End Property

    Public Overrides Property DetailNo As Integer
        Get
            Return 長期目標_詳細番号
        End Get
        Set(value As Integer)
            長期目標_詳細番号 = value
        End Set
    End Property
    Public Property 短期目標List As New List(Of cデータ_計画書2_詳細03_短期目標)

    Public Overloads Overrides ReadOnly Property ChildList As IList
        Get
            Return 短期目標List
        End Get
    End Property
    Public Property Bound_長期目標 As String
        Get
            Return 長期目標
        End Get
        Set(value As String)
            長期目標 = value
        End Set
    End Property
    Public Property Bound_長期目標_期間 As String
        Get
            Return 長期目標_期間
        End Get
        Set(value As String)
            長期目標_期間 = value
        End Set
    End Property
    ''' <summary>
    ''' Start and end are parsed from the free-text 長期目標_期間 on every read, through the shared
    ''' ParseDateSpan; either is Nothing when its part does not parse.
    ''' </summary>
    Public ReadOnly Property Bound_長期目標_期間_開始 As Date?
        Get
            Return cデータ_計画書2_詳細03_短期目標.ParseDateSpan(長期目標_期間)(0)
        End Get
    End Property
    Public ReadOnly Property Bound_長期目標_期間_終了 As Date?
        Get
            Return cデータ_計画書2_詳細03_短期目標.ParseDateSpan(長期目標_期間)(1)
        End Get
    End Property

    ''' <summary>
    ''' When both dates parse, shows each in short era dot form, joined by ～ and a line break;
    ''' otherwise shows the raw text. Setting stores the text as typed.
    ''' </summary>
    Public Property Bound_長期目標_期間_略形式 As String
        Get
            Dim answer As String = Nothing
            Dim dates = cデータ_計画書2_詳細03_短期目標.ParseDateSpan(長期目標_期間)
            If Not dates(0).HasValue Then
                Return 長期目標_期間
            ElseIf Not dates(1).HasValue Then
                Return 長期目標_期間
            Else

                Return $"{fc.d日付関係.和暦簡略Dot表示YMD(dates(0).Value)}～{vbCrLf}{fc.d日付関係.和暦簡略Dot表示YMD(dates(1).Value)}"
            End If

        End Get
        Set(value As String)
            長期目標_期間 = value
        End Set
    End Property
    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_計画書2_詳細02_長期目標")
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList(NameOf(FK_計画_基準))
        ModifyList(NameOf(課題_詳細番号))
        ModifyList(NameOf(長期目標_詳細番号))
        ModifyList(NameOf(表示順))
        ModifyList(NameOf(FK_利用者))
    End Sub
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    ''' <summary>
    ''' Copies both ancestor numbers to the 短期目標 before recursing into it; any other child type
    ''' throws InvalidCastException.
    ''' </summary>
    Public Overrides Sub RenumberChild詳細番号(child As cデータ_計画書2Base)
        With CType(child, cデータ_計画書2_詳細03_短期目標)
            .課題_詳細番号 = Me.課題_詳細番号
            .長期目標_詳細番号 = Me.長期目標_詳細番号

        End With

        For Each grandChild In child.EnumerateChildren
            child.RenumberChild詳細番号(grandChild)
        Next
    End Sub

    ''' <summary>
    ''' Same load as the 課題 level, also filtered by 長期目標_詳細番号; drops any 短期目標 whose 援助内容List is
    ''' empty.
    ''' </summary>
    Public Overrides Function LoadData_Ado(adoObj As cAdo) As Boolean
        Dim answer = MyBase.LoadData_Ado(adoObj)
        Dim criteria As String = $"[FK_利用者] = '{FK_利用者?.Replace("'", "''")}' AND [FK_計画_基準] = {FK_計画_基準} AND [課題_詳細番号] = {課題_詳細番号} AND [長期目標_詳細番号] = {長期目標_詳細番号}"
        Me.短期目標List = cデータ_基本.MakeList(Of cデータ_計画書2_詳細03_短期目標)(
                                            "T_サービス計画_居宅_計画書2_詳細03_短期目標",
                                            criteria,
                                            "[表示順]",
                                            "",
                                            New cAdo(False)).ToList

        For i As Integer = Me.短期目標List.Count - 1 To 0 Step -1
            If Not Me.短期目標List(i).援助内容List.Any Then
                Me.短期目標List.RemoveAt(i)
            End If
        Next

        Return answer
    End Function

    Public Overrides Function CreateChildWithDescendants() As cデータ_計画書2Base
        Dim newItem As New cデータ_計画書2_詳細03_短期目標()
        newItem.FK_計画_基準 = Me.FK_計画_基準
        newItem.FK_利用者 = Me.FK_利用者
        Me.RenumberChild詳細番号(newItem)
        ' Numbered max+1 within this goal's own list, so the first is 1.
        newItem.短期目標_詳細番号 = Me.短期目標List.Max(Function(i) CType(i.短期目標_詳細番号, Integer?)).GetValueOrDefault() + 1
        newItem.AddNewChildWithDescendants()
        Return newItem
    End Function

    Public Sub SetDetailソート番号()
        For index = 0 To Me.短期目標List.Count - 1
            Dim item = Me.短期目標List(index)
            item.表示用ソート番号 = index + 1
            item.SetDetailソート番号()
        Next
    End Sub
    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        Return MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)
    End Function

    ''' <summary>
    ''' The lookup criteria include 課題_詳細番号, so the new 長期目標_詳細番号 is taken among rows of the same 課題
    ''' only.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        If Me.NeedNewDetailNo(isNew) Then
            Dim criteria As String = $"[FK_利用者] = '{FK_利用者?.Replace("'", "''")}' AND [FK_計画_基準] = {FK_計画_基準} AND [課題_詳細番号] = {課題_詳細番号}"
            Me.長期目標_詳細番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, SQL_TblName, NameOf(長期目標_詳細番号), True, criteria)
            For Each child In Me.EnumerateChildren
                RenumberChild詳細番号(child)
            Next

        End If

        Return True
    End Function

End Class

''' <summary>
''' Third level: carries all three detail numbers, owns 援助内容 rows and hosts the ParseDateSpan helper
''' used by both goal levels.
''' </summary>
Public Class cデータ_計画書2_詳細03_短期目標
    Inherits cデータ_計画書2Base
    Implements Iデータ_複数行入力クラス

    Public 課題_詳細番号 As Integer
    Public 長期目標_詳細番号 As Integer
    Public 短期目標_詳細番号 As Integer
    Public 表示順 As Integer
    Public 短期目標 As String
    Public 短期目標_期間 As String

    Public Property 表示用ソート番号 As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            Return 表示順
        End Get
        Set(value As Integer)
            表示順 = value
        End Set
    End Property

    Public Overrides Property DetailNo As Integer
        Get
            Return 短期目標_詳細番号
        End Get
        Set(value As Integer)
            短期目標_詳細番号 = value
        End Set
    End Property
    Public Property 援助内容List As New List(Of cデータ_計画書2_詳細04_援助内容)

    Public Overloads Overrides ReadOnly Property ChildList As IList
        Get
            Return 援助内容List
        End Get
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
    ''' <summary>
    ''' Parsed fresh from 短期目標_期間 on each read, like the 長期目標 date properties.
    ''' </summary>
    Public ReadOnly Property Bound_短期目標_期間_開始 As Date?
        Get
            Return ParseDateSpan(短期目標_期間)(0)
        End Get
    End Property
    Public ReadOnly Property Bound_短期目標_期間_終了 As Date?
        Get
            Return ParseDateSpan(短期目標_期間)(1)
        End Get
    End Property


    Public Property Bound_短期目標_期間_略形式 As String
        Get
            Dim dates = ParseDateSpan(短期目標_期間)
            If Not dates(0).HasValue Then
                Return 短期目標_期間
            ElseIf Not dates(1).HasValue Then
                Return 短期目標_期間
            Else

                Return $"{fc.d日付関係.和暦簡略Dot表示YMD(dates(0).Value)}～{vbCrLf}{fc.d日付関係.和暦簡略Dot表示YMD(dates(1).Value)}"
            End If

        End Get
        Set(value As String)
            短期目標_期間 = value
        End Set

    End Property
    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_計画書2_詳細03_短期目標")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)

        MyBase.New(itemList, tblName)
        ModifyList(NameOf(FK_計画_基準))
        ModifyList(NameOf(課題_詳細番号))
        ModifyList(NameOf(長期目標_詳細番号))
        ModifyList(NameOf(短期目標_詳細番号))
        ModifyList(NameOf(表示順))
        ModifyList(NameOf(FK_利用者))
    End Sub
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function


    ''' <summary>
    ''' Copies all three numbers to the 援助内容 child before letting it pass them further down.
    ''' </summary>
    Public Overrides Sub RenumberChild詳細番号(child As cデータ_計画書2Base)
        With CType(child, cデータ_計画書2_詳細04_援助内容)
            .課題_詳細番号 = Me.課題_詳細番号
            .長期目標_詳細番号 = Me.長期目標_詳細番号
            .短期目標_詳細番号 = Me.短期目標_詳細番号

        End With

        For Each grandChild In child.EnumerateChildren
            child.RenumberChild詳細番号(grandChild)
        Next
    End Sub

    ''' <summary>
    ''' Filters by all three numbers; 援助内容 rows whose サービス種別List is empty are dropped.
    ''' </summary>
    Public Overrides Function LoadData_Ado(adoObj As cAdo) As Boolean
        Dim answer = MyBase.LoadData_Ado(adoObj)
        Dim criteria As String = $"[FK_利用者] = '{FK_利用者?.Replace("'", "''")}' AND [FK_計画_基準] = {FK_計画_基準} AND [課題_詳細番号] = {課題_詳細番号} AND [長期目標_詳細番号] = {長期目標_詳細番号} AND [短期目標_詳細番号] = {短期目標_詳細番号}"
        Me.援助内容List = cデータ_基本.MakeList(Of cデータ_計画書2_詳細04_援助内容)(
                                            "T_サービス計画_居宅_計画書2_詳細04_援助内容",
                                            criteria,
                                            "[表示順]",
                                            "",
                                            New cAdo(False)).ToList

        For i As Integer = Me.援助内容List.Count - 1 To 0 Step -1
            If Not Me.援助内容List(i).サービス種別List.Any Then
                Me.援助内容List.RemoveAt(i)
            End If
        Next

        Return answer
    End Function

    Public Overrides Function CreateChildWithDescendants() As cデータ_計画書2Base
        Dim newItem As New cデータ_計画書2_詳細04_援助内容()
        newItem.FK_計画_基準 = Me.FK_計画_基準
        newItem.FK_利用者 = Me.FK_利用者
        Me.RenumberChild詳細番号(newItem)
        ' Numbered max+1 within this goal's 援助内容List, so the first is 1.
        newItem.援助内容_詳細番号 = Me.援助内容List.Max(Function(i) CType(i.援助内容_詳細番号, Integer?)).GetValueOrDefault() + 1
        newItem.AddNewChildWithDescendants()
        Return newItem
    End Function


    Public Sub SetDetailソート番号()
        For index = 0 To Me.援助内容List.Count - 1
            Dim item = Me.援助内容List(index)
            item.表示用ソート番号 = index + 1
            item.SetDetailソート番号()
        Next
    End Sub
    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        Return MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)
    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        If Me.NeedNewDetailNo(isNew) Then
            ' The lookup is scoped to the same 課題 and 長期目標 through both ancestor numbers in the
            ' criteria.
            Dim criteria As String = $"[FK_利用者] = '{FK_利用者?.Replace("'", "''")}' AND [FK_計画_基準] = {FK_計画_基準} AND [課題_詳細番号] = {課題_詳細番号} AND [長期目標_詳細番号] = {長期目標_詳細番号}"
            Me.短期目標_詳細番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, SQL_TblName, NameOf(短期目標_詳細番号), True, criteria)
            For Each child In Me.EnumerateChildren
                RenumberChild詳細番号(child)
            Next

        End If

        Return True
    End Function

    ''' <summary>
    ''' Splits a period on the full-width ～ and returns a two-slot array of start and end. Blank
    ''' input, or a start that does not parse, gives both Nothing even if the end is valid. Text
    ''' without ～ sets only the start, an unparsable end leaves only the start set, and parts after
    ''' a second ～ are ignored.
    ''' </summary>
    Public Shared Function ParseDateSpan(span As String) As Date?()
        Dim answer(0 To 1) As Date?
        If String.IsNullOrWhiteSpace(span) Then
            Return answer
        End If
        Dim parsed As Date

        Dim tokens As String() = span.Trim().Split("～"c)
        If Not DateJp.TryParse(tokens(0), parsed) Then
            Return answer
        Else
            answer(0) = parsed
        End If
        If tokens.Length = 1 Then
            Return answer
        End If

        ' Only leading spaces are trimmed from the end part; the start part got only the whole
        ' string's Trim.
        If DateJp.TryParse(tokens(1).TrimStart(), parsed) Then
            answer(1) = parsed
        End If

        Return answer


    End Function
End Class
