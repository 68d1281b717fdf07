''' <summary>
''' Builds a new array holding the source elements in their original order, leaving out any element
''' that the comparer's Is削除条件 matches against any item of the deletion array; if the deletion array
''' is Nothing, the source array itself is returned.
''' </summary>
Public Class ArrayDeleter(Of T)
    Public Shared Function ArrayItemDelete(ByVal argI比較条件 As InterfaceListToArray(Of T), ByVal array削除されるリスト() As T, ByVal array削除対象要素を入れたリスト() As T) As T()
        If array削除対象要素を入れたリスト Is Nothing Then
            Return array削除されるリスト
        Else

            Dim tempList As New List(Of T)
            For Each tempItem As T In array削除されるリスト
                Dim bi削除 As Boolean = False
                For Each toDeleteItem As T In array削除対象要素を入れたリスト
                    If argI比較条件.Is削除条件(tempItem, toDeleteItem) Then
                        bi削除 = True
                        Exit For
                    End If
                Next
                If bi削除 = False Then tempList.Add(tempItem)
            Next
            Return tempList.ToArray
        End If
    End Function
End Class
