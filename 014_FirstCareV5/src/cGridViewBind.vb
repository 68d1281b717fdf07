''' <summary>
''' A DataGridView's binding to a list of data objects of type T. The 上限価格 screen declares one
''' and uses none of its members.
''' </summary>
Public Class cGridViewBind(Of T)
End Class
