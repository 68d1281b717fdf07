''' <summary>An ordered list of key/value pairs where a key may repeat (pages by user, files by office...).</summary>
Public Class PairList(Of TKey, TValue)
    Inherits List(Of KeyValuePair(Of TKey, TValue))

    Public Overloads Sub Add(ByVal key As TKey, ByVal value As TValue)
        MyBase.Add(New KeyValuePair(Of TKey, TValue)(key, value))
    End Sub

End Class

Public Module PairListExtensions
    ''' <summary>The distinct values the selector gives, in the order they first appear.</summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function CreateDictinctList(Of T, TResult)(ByVal source As IEnumerable(Of T), ByVal selector As Func(Of T, TResult)) As List(Of TResult)
        Return source.Select(selector).Distinct().ToList()
    End Function
End Module
