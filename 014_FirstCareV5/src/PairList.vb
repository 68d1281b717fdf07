''' <summary>An ordered list of key/value pairs where a key may repeat (pages by user, files by office...).</summary>
Public Class PairList(Of TKey, TValue)
    Inherits List(Of KeyValuePair(Of TKey, TValue))

    Public Overloads Sub Add(ByVal key As TKey, ByVal value As TValue)
        MyBase.Add(New KeyValuePair(Of TKey, TValue)(key, value))
    End Sub

    ' The members below were written from the print classes that use a PairList like a small
    ' ordered dictionary with its own query forms (c提供票印刷送信, c印刷_利用提供票_別表.GroupKey):
    ' lookups by key take the first pair with that key, queries keep the list's order.

    Private Shared Function KeyEquals(ByVal a As TKey, ByVal b As TKey) As Boolean
        Return EqualityComparer(Of TKey).Default.Equals(a, b)
    End Function

    ''' <summary>The value of the first pair with the key; KeyNotFoundException when there is none.</summary>
    Default Public Overloads ReadOnly Property Item(ByVal key As TKey) As TValue
        Get
            For Each p As KeyValuePair(Of TKey, TValue) In Me
                If KeyEquals(p.Key, key) Then Return p.Value
            Next
            Throw New KeyNotFoundException()
        End Get
    End Property

    ''' <summary>True and the value of the first pair with the key, or False.</summary>
    Public Function TryGetValue(ByVal key As TKey, ByRef value As TValue) As Boolean
        For Each p As KeyValuePair(Of TKey, TValue) In Me
            If KeyEquals(p.Key, key) Then
                value = p.Value
                Return True
            End If
        Next
        value = Nothing
        Return False
    End Function

    ''' <summary>Replaces the value of the pair at index, keeping its key.</summary>
    Public Sub ReplaceValue(ByVal index As Integer, ByVal value As TValue)
        MyBase.Item(index) = New KeyValuePair(Of TKey, TValue)(MyBase.Item(index).Key, value)
    End Sub

    ''' <summary>The same keys with the values the converter makes from each pair.</summary>
    Public Function ConvertValues(Of TNew)(ByVal converter As Func(Of KeyValuePair(Of TKey, TValue), TNew)) As PairList(Of TKey, TNew)
        Dim r As New PairList(Of TKey, TNew)
        For Each p As KeyValuePair(Of TKey, TValue) In Me
            r.Add(p.Key, converter(p))
        Next
        Return r
    End Function

    ''' <summary>The pairs the predicate keeps, as a PairList.</summary>
    Public Function Where(ByVal predicate As Func(Of KeyValuePair(Of TKey, TValue), Boolean)) As PairList(Of TKey, TValue)
        Dim r As New PairList(Of TKey, TValue)
        For Each p As KeyValuePair(Of TKey, TValue) In Me
            If predicate(p) Then r.Add(p)
        Next
        Return r
    End Function

    ''' <summary>
    ''' The pairs grouped by the selected key (Nothing is a key too), groups in order of first
    ''' appearance; each group's value is the PairList of its pairs.
    ''' </summary>
    Public Function GroupBy(Of TGroup)(ByVal keySelector As Func(Of KeyValuePair(Of TKey, TValue), TGroup)) As PairList(Of TGroup, PairList(Of TKey, TValue))
        Dim r As New PairList(Of TGroup, PairList(Of TKey, TValue))
        For Each p As KeyValuePair(Of TKey, TValue) In Me
            Dim g As TGroup = keySelector(p)
            Dim members As PairList(Of TKey, TValue) = Nothing
            For Each q As KeyValuePair(Of TGroup, PairList(Of TKey, TValue)) In r
                If EqualityComparer(Of TGroup).Default.Equals(q.Key, g) Then
                    members = q.Value
                    Exit For
                End If
            Next
            If members Is Nothing Then
                members = New PairList(Of TKey, TValue)
                r.Add(g, members)
            End If
            members.Add(p)
        Next
        Return r
    End Function

    ''' <summary>All the elements the selector gives for the pairs, in order, as an array.</summary>
    Public Function SelectMany(Of TResult)(ByVal selector As Func(Of KeyValuePair(Of TKey, TValue), IEnumerable(Of TResult))) As TResult()
        Dim r As New List(Of TResult)
        For Each p As KeyValuePair(Of TKey, TValue) In Me
            r.AddRange(selector(p))
        Next
        Return r.ToArray()
    End Function

    ''' <summary>The first pair the predicate keeps, or Nothing (no value) when none does.</summary>
    Public Function FirstOrDefault(ByVal predicate As Func(Of KeyValuePair(Of TKey, TValue), Boolean)) As KeyValuePair(Of TKey, TValue)?
        For Each p As KeyValuePair(Of TKey, TValue) In Me
            If predicate(p) Then Return p
        Next
        Return Nothing
    End Function

End Class

Public Module PairListExtensions
    ''' <summary>The distinct values the selector gives, in the order they first appear.</summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function CreateDictinctList(Of T, TResult)(ByVal source As IEnumerable(Of T), ByVal selector As Func(Of T, TResult)) As List(Of TResult)
        Return source.Select(selector).Distinct().ToList()
    End Function
End Module
