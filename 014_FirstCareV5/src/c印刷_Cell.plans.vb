Partial Public Class c印刷_Cell
    ''' <summary>The copy directions CellCopy places by: below, to the right, and on the cell itself (the
    ''' left edge kept, as the labels laid over a framed cell). Properties, not fields: ConvertForActiveReports copies
    ''' every field of a cell.</summary>
    Public Shared ReadOnly Property fCOPY_DIREC_BOTTOM As FCLib.en.印刷セル_コピー方向 = FCLib.en.印刷セル_コピー方向.HtoD_plus
    Public Shared ReadOnly Property fCOPY_DIREC_RIGHT As FCLib.en.印刷セル_コピー方向 = FCLib.en.印刷セル_コピー方向.LtoR_plus
    Public Shared ReadOnly Property fCOPY_DIREC_LEFT As FCLib.en.印刷セル_コピー方向 = FCLib.en.印刷セル_コピー方向.同じCell

    ''' <summary>A copy of base placed below it (the direction callers leave out is 下).</summary>
    Public Function CellCopy(base As c印刷_Cell, cellList As List(Of c印刷_Cell)) As c印刷_Cell
        Return CellCopy(base, cellList, FCLib.en.印刷セル_コピー方向.下)
    End Function

    ''' <summary>A copy of this cell placed below it.</summary>
    Public Function CellCopy(cellList As List(Of c印刷_Cell)) As c印刷_Cell
        Return CellCopy(Me, cellList, FCLib.en.印刷セル_コピー方向.下)
    End Function
End Class
