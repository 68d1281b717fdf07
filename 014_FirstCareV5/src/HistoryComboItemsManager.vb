''' <summary>
''' Keeps a list of entries that pair a data-class field name with a history item name and a cached
''' array of combo strings. loadヒストリ項目 fills each entry's cached array through
''' MyHistoryCombo.Loadヒストリ項目ToArray, and makeHistoryComboItem then walks a control tree and hands
''' those arrays to every MyHistoryCombo whose Tag equals an entry's field name. saveヒストリ項目 goes the
''' other way: it reads the matching public fields of a data object by reflection and stores each
''' value under the entry's history item name. Calling makeHistoryComboItem before loadヒストリ項目 passes
''' Nothing as the item array, because comboItems is only filled by the load.
''' </summary>
Public Class HistoryComboItemsManager
    Property listHistoryComboItems As New List(Of HistoryComboItem)
    ''' <summary>
    ''' 各ヒストリーコンボボックスをDBから取得されたデータで更新する。 
    ''' </summary>
    ''' <remarks></remarks>
    Sub loadヒストリ項目()
        For Each item As HistoryComboItem In listHistoryComboItems
            ' Each entry's cached array is replaced on every call, so entries added to the list
            ' later stay Nothing until this runs again.
            item.comboItems = MyHistoryCombo.Loadヒストリ項目ToArray(item.historyItemName)
        Next
    End Sub

    ''' <summary>
    ''' 各ヒストリーコンボボックスの項目を構築する
    ''' </summary>
    ''' <remarks></remarks>
    Sub makeHistoryComboItem(argCtl As Control)
        searchHistoryCombo(argCtl)
    End Sub
    ''' <summary>
    ''' ヒストリーコンボをサーチしてcomboItemsを設定する（各ヒストリーコンボボックスの項目を構築する）
    ''' </summary>
    ''' <param name="argCtl"></param>
    ''' <remarks></remarks>
    Private Sub searchHistoryCombo(argCtl As Control)
        Dim array As ArrayList = GetChildControlsList(argCtl, False)
        ' Only non-combo controls are searched recursively, so controls nested inside a
        ' MyHistoryCombo are never visited.
        For Each child As Control In array
            If TypeOf child Is MyHistoryCombo Then
                Dim myCbox As MyHistoryCombo = DirectCast(child, MyHistoryCombo)
                If myCbox.Tag Is Nothing Then
                    ' A missing Tag only raises a message box; the combo is still passed on to
                    ' invokeMakeItem.
                    MsgBox($"historycomboのタグ無し:{myCbox.Name} :{myCbox.ParentForm.GetType().Name}")
                End If
                invokeMakeItem(myCbox)
            Else
                '再帰的に呼び出す
                searchHistoryCombo(child)
            End If
        Next
    End Sub
    ''' <summary>
    ''' listHistoryComboItemsの同名のタグコントロールにヒストリアイテムをセットする。
    ''' </summary>
    ''' <param name="cbox"></param>
    ''' <remarks></remarks>
    Private Sub invokeMakeItem(cbox As MyHistoryCombo)
        '各ヒストリーコンボボックスの項目を構築する
        For Each item As HistoryComboItem In listHistoryComboItems
            ' The match is an exact, case-sensitive string comparison, and every matching entry
            ' triggers its own call, so duplicate field names in the list give several calls on
            ' the same combo.
            If CStr(cbox.Tag) = item.dataClassFieldName Then
                cbox._Myデータリスト作成(item.comboItems)
            End If
        Next
    End Sub
    ''' <summary>
    ''' データオブジェクトの情報でヒストリーDBアイテムを保存。
    ''' </summary>
    ''' <param name="dataObject"></param>
    ''' <remarks></remarks>
    Public Sub saveヒストリ項目(dataObject As Object)
        For Each item As HistoryComboItem In listHistoryComboItems
            ' GetFields() without binding flags returns only public fields, so properties and
            ' non-public fields of the data object are never matched.
            For Each fieldInfo As System.Reflection.FieldInfo In dataObject.GetType.GetFields()
                If fieldInfo.Name = item.dataClassFieldName Then
                    MyHistoryCombo.saveToDBヒストリー項目(item.historyItemName, CStr(fieldInfo.GetValue(dataObject)))
                    ' Stops at the first field with the entry's name; this only leaves the inner
                    ' loop, so the remaining entries are still saved.
                    Exit For
                End If
            Next
        Next
    End Sub
End Class
Public Class HistoryComboItem
    Public Sub New(fieldName As String, historyItemName As String)
        dataClassFieldName = fieldName
        Me.historyItemName = historyItemName
    End Sub
    ''' <summary>
    ''' ヒストリーコンボのアイテムリストを設定するためのデータクラスのフィールド名
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property dataClassFieldName As String
    ''' <summary>
    ''' ヒストリーコンボのアイテムリストの名前。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property historyItemName As String
    ''' <summary>
    ''' Filled only by loadヒストリ項目 and read by invokeMakeItem.
    ''' </summary>
    Public Property comboItems As String()

End Class
