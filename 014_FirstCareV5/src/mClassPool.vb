''' <summary>
''' Per-type cache of reflected public fields. mci(256) gives 257 slots, 0 to 256.
''' </summary>
Module mClassPool
	Public Structure MY_CLASS_POOL
		Dim mClassType As Type
		Dim mClassFieldList() As System.Reflection.FieldInfo
		Dim mItemDataList As List(Of cItemData)
	End Structure
    Private mci(256) As MY_CLASS_POOL

    ''' <summary>
    ''' The first call for a type claims the first empty slot. Once all 257 slots are taken, a new
    ''' type gets Nothing. Types are compared by reference.
    ''' </summary>
    Function GetClassPool(classType As Type) As Reflection.FieldInfo()
        Dim i As Integer

        For i = 0 To mci.Length - 1
            If mci(i).mClassType Is Nothing Then
                mci(i).mClassType = classType
                mci(i).mClassFieldList = classType.GetFields
                Return mci(i).mClassFieldList
            End If
            If mci(i).mClassType Is classType Then
                Return mci(i).mClassFieldList
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Slots fill in order, so the first empty slot ends the search.
    ''' </summary>
    Function GetItemDataPool(classTYpe As Type) As List(Of cItemData)
        Dim i As Integer
        For i = 0 To mci.Length - 1
            If mci(i).mClassType Is Nothing Then
                Return Nothing
            End If
            If mci(i).mClassType Is classTYpe Then
                Return mci(i).mItemDataList
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Stores the list only the first time for a type that already has a slot. Later lists are
    ''' ignored.
    ''' </summary>
    Sub SetItemDataPool(classType As Type, ByRef itemList As List(Of cItemData))
        Dim i As Integer
        For i = 0 To mci.Length - 1
            If mci(i).mClassType Is classType Then
                If mci(i).mItemDataList Is Nothing Then
                    mci(i).mItemDataList = itemList
                    Exit For
                End If
            End If
        Next

    End Sub
End Module
