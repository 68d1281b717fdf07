''' <summary>
''' A text cell of the report list. SetChangedLocation draws the text moved by an offset and over
''' an added width, so two neighbouring cells (each clipped to itself) together show one text
''' across both columns; SetDisplayedValue shows a given text instead of the cell's value; SetColor
''' marks a part of the text (a search word) with a background colour. Carriage returns are not
''' drawn, so the marked positions count the text without them.
''' </summary>
Public Class MyBackColorCustomCell
    Inherits DataGridViewTextBoxCell

    Private mIsChangedLocation As Boolean
    Private mOffsetX As Integer
    Private mAddWidth As Integer
    Private mIsDisplayedValue As Boolean
    Private mDisplayedValue As String = ""
    Private mMarks As New List(Of KeyValuePair(Of CharacterRange, Color))

    Public Sub SetChangedLocation(ByVal isChanged As Boolean, ByVal offsetX As Integer, ByVal addWidth As Integer)
        mIsChangedLocation = isChanged
        mOffsetX = offsetX
        mAddWidth = addWidth
    End Sub

    Public Sub SetDisplayedValue(ByVal value As String, ByVal isDisplayed As Boolean)
        mDisplayedValue = If(value, "")
        mIsDisplayedValue = isDisplayed
    End Sub

    Public Sub SetColor(ByVal start As Integer, ByVal length As Integer, ByVal color As Color)
        If length <= 0 Then Exit Sub
        mMarks.Add(New KeyValuePair(Of CharacterRange, Color)(New CharacterRange(start, length), color))
    End Sub

    Public Overrides Function Clone() As Object
        Dim c As MyBackColorCustomCell = DirectCast(MyBase.Clone(), MyBackColorCustomCell)
        c.SetChangedLocation(mIsChangedLocation, mOffsetX, mAddWidth)
        c.SetDisplayedValue(mDisplayedValue, mIsDisplayedValue)
        c.mMarks = New List(Of KeyValuePair(Of CharacterRange, Color))(mMarks)
        Return c
    End Function

    Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
        ' Background and borders as usual; the text is drawn below.
        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts And Not DataGridViewPaintParts.ContentForeground)
        If (paintParts And DataGridViewPaintParts.ContentForeground) = 0 Then Exit Sub

        Dim text As String = If(mIsDisplayedValue, mDisplayedValue, Convert.ToString(formattedValue))
        If String.IsNullOrEmpty(text) Then Exit Sub
        text = text.Replace(vbCr, "")

        Dim r As Rectangle = cellBounds
        If mIsChangedLocation Then r = New Rectangle(cellBounds.X + mOffsetX, cellBounds.Y, cellBounds.Width + mAddWidth, cellBounds.Height)
        r.Inflate(-2, -2)

        Dim font As Font = If(cellStyle.Font, Me.DataGridView.DefaultCellStyle.Font)
        Dim isSelected As Boolean = (cellState And DataGridViewElementStates.Selected) <> 0
        Dim foreColor As Color = If(isSelected, cellStyle.SelectionForeColor, cellStyle.ForeColor)

        Dim state As Drawing2D.GraphicsState = graphics.Save()
        Try
            graphics.SetClip(cellBounds, Drawing2D.CombineMode.Intersect)
            Using sf As New StringFormat()
                sf.LineAlignment = StringAlignment.Center
                For Each mark As KeyValuePair(Of CharacterRange, Color) In mMarks
                    If mark.Key.First < 0 OrElse mark.Key.First + mark.Key.Length > text.Length Then Continue For
                    sf.SetMeasurableCharacterRanges(New CharacterRange() {mark.Key})
                    Using b As New SolidBrush(mark.Value)
                        For Each rg As Region In graphics.MeasureCharacterRanges(text, font, r, sf)
                            graphics.FillRegion(b, rg)
                            rg.Dispose()
                        Next
                    End Using
                Next
                Using b As New SolidBrush(foreColor)
                    graphics.DrawString(text, font, b, r, sf)
                End Using
            End Using
        Finally
            graphics.Restore(state)
        End Try
    End Sub

End Class

''' <summary>
''' The report list's column of MyBackColorCustomCell cells.
''' </summary>
Public Class MyBackColorCustomColumns
    Inherits DataGridViewColumn

    Public Sub New()
        MyBase.New(New MyBackColorCustomCell())
    End Sub

End Class
