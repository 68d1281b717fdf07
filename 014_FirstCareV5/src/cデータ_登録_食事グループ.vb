''' <summary>A food group of the reduced tax rate (PK_食事グループ), applied in 軽減税率適用順 unless 無効.</summary>
Public Class cデータ_登録_食事グループ : Inherits cデータ_基本

    Public Const TBL_NAME As String = "M_登録情報_食事グループ"

    ''' <summary>the group's en.食事グループ name (朝食, 昼食, ...); the column is text and the table holds no other name</summary>
    Public PK_食事グループ As String
    ''' <summary>1 for the group applied first; disabled groups keep theirs</summary>
    Public 軽減税率適用順 As Integer
    Public 無効 As Boolean

    ''' <summary>The name shown for the group (the grid's column header): its key, the en.食事グループ name.</summary>
    Public ReadOnly Property 食事グループ名 As String
        Get
            Return PK_食事グループ
        End Get
    End Property

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Public Sub New()
        MyClass.New(Nothing, TBL_NAME)
    End Sub

    Public Sub New(ByVal itemList As List(Of FCLib.cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    ''' <summary>
    ''' The stored groups plus, for each en.食事グループ value not stored yet, a default group (keyed
    ''' by the value's name, enabled, applied in the value's order), sorted by 無効 and then
    ''' 軽減税率適用順 like the stored ones.
    ''' </summary>
    Public Shared Function MakeListWithDefault(ByVal findStr As String, ByVal orderStr As String) As cデータ_登録_食事グループ()
        Dim list As New List(Of cデータ_登録_食事グループ)(cデータ_基本.MakeList(Of cデータ_登録_食事グループ)(TBL_NAME, findStr, orderStr, "", Nothing))
        For Each g As FCLib.en.食事グループ In [Enum].GetValues(GetType(FCLib.en.食事グループ))
            Dim pk As String = g.ToString()
            If list.Any(Function(d) d.PK_食事グループ = pk) Then Continue For
            list.Add(New cデータ_登録_食事グループ With {.PK_食事グループ = pk, .軽減税率適用順 = CInt(g) + 1, .無効 = False})
        Next
        Return list.OrderBy(Function(d) d.無効).ThenBy(Function(d) d.軽減税率適用順).ToArray()
    End Function

End Class
