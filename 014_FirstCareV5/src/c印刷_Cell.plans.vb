Partial Public Class c印刷_Cell
    ''' <summary>A copy of base placed below it (the direction callers leave out is 下).</summary>
    Public Function CellCopy(base As c印刷_Cell, cellList As List(Of c印刷_Cell)) As c印刷_Cell
        Return CellCopy(base, cellList, FCLib.en.印刷セル_コピー方向.下)
    End Function

    ''' <summary>A copy of this cell placed below it.</summary>
    Public Function CellCopy(cellList As List(Of c印刷_Cell)) As c印刷_Cell
        Return CellCopy(Me, cellList, FCLib.en.印刷セル_コピー方向.下)
    End Function
End Class
