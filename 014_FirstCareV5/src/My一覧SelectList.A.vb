''' <summary>
''' Rebuilding the rows: BeginUpdate starts an empty row list and holds the display, ListAdd
''' appends a row (shown by the next Refresh, or by EndUpdate), EndUpdate shows the new rows.
''' </summary>
Partial Public Class My一覧SelectList

    Public Sub BeginUpdate()
        mList.Clear()
        MyGradSelectList1.BeginUpdate()
    End Sub

    Public Sub EndUpdate()
        MyGradSelectList1.EndUpadte()
        Refresh()
    End Sub

    Public Sub ListAdd(ByVal item As c一覧ComboData)
        mList.Add(item)
    End Sub

End Class
