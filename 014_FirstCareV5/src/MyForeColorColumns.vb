' Written from its uses in the 居住利用 monthly lists (c利用管理_居住利用_月別日付毎_一覧 / 月別利用者毎_一覧: total and per-charge columns of the sum, detail and header grids).

''' <summary>
''' A text column of the 居住利用 grids whose cells keep their fore colour (the one the list sets per
''' row or cell, e.g. the 介護予防 colour) when selected, instead of turning to the selection colour.
''' </summary>
Public Class MyForeColorColumns
    Inherits DataGridViewTextBoxColumn

    Public Sub New()
        MyBase.New()
        Me.CellTemplate = New MyForeColorCell
    End Sub

    ''' <summary>The cell of MyForeColorColumns.</summary>
    Public Class MyForeColorCell
        Inherits DataGridViewTextBoxCell

        Protected Overrides Sub Paint(graphics As Graphics, clipBounds As Rectangle, cellBounds As Rectangle, rowIndex As Integer, cellState As DataGridViewElementStates,
                                      value As Object, formattedValue As Object, errorText As String, cellStyle As DataGridViewCellStyle,
                                      advancedBorderStyle As DataGridViewAdvancedBorderStyle, paintParts As DataGridViewPaintParts)
            cellStyle.SelectionForeColor = cellStyle.ForeColor
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
        End Sub
    End Class

End Class
