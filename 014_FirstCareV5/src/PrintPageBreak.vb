' Line-and-page splitting of multi-column text for the record reports, written from its users cケア記録_印刷 / rptケア記録 and cレポート_印刷: each row's cells are cut into lines (m印刷処理.MakeSentence), every cell of a row is padded to the row's line count, and the lines are collected per column so a report can walk them line by line and break pages between rows.
Namespace PrintPageBreak

    ''' <summary>
    ''' One printed line of one cell. IsFastLine and IsLastLine mark the first and last line of the
    ''' cell's row, so a report knows where a record starts and ends.
    ''' </summary>
    Public Class PrintOneLineString
        Public ReadOnly Property Text As String
        Public ReadOnly Property IsFastLine As Boolean
        Public ReadOnly Property IsLastLine As Boolean
        Public ReadOnly Property ParentPrintSentenceCell As AbstracePrintSentenceCell

        Public Sub New(ByVal argText As String, ByVal argParent As AbstracePrintSentenceCell, ByVal argIsFastLine As Boolean, ByVal argIsLastLine As Boolean)
            Text = If(argText, "")
            ParentPrintSentenceCell = argParent
            IsFastLine = argIsFastLine
            IsLastLine = argIsLastLine
        End Sub

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary> The lines of one column, top to bottom. </summary>
    Public Class PrintOneLineStringColumList
        Inherits List(Of PrintOneLineString)
    End Class

    ''' <summary>
    ''' The columns of a report. After SetLinesMaxSentenceLength every column holds SentenceLength
    ''' lines, so line i of each column lies on the same printed line.
    ''' </summary>
    Public Class PrintOneLineStringColumListGroup
        Inherits List(Of PrintOneLineStringColumList)

        Private mSentenceLength As Integer = 0
        Public ReadOnly Property SentenceLength As Integer
            Get
                Return mSentenceLength
            End Get
        End Property

        ''' <summary>
        ''' Takes the longest column as the line count and fills the shorter ones at the bottom with
        ''' empty lines (one-line empty cells made by CreateNullCell of the column's last cell).
        ''' </summary>
        Public Sub SetLinesMaxSentenceLength()
            mSentenceLength = 0
            For Each col As PrintOneLineStringColumList In Me
                If col.Count > mSentenceLength Then mSentenceLength = col.Count
            Next
            For Each col As PrintOneLineStringColumList In Me
                Do While col.Count < mSentenceLength
                    Dim nullCell As AbstracePrintSentenceCell = Nothing
                    If col.Count > 0 AndAlso col(col.Count - 1).ParentPrintSentenceCell IsNot Nothing Then
                        nullCell = col(col.Count - 1).ParentPrintSentenceCell.CreateNullCell(col)
                    End If
                    col.Add(New PrintOneLineString("", nullCell, True, True))
                Loop
            Next
        End Sub
    End Class

    ''' <summary>
    ''' One cell of a row: its text cut into lines (ArraySentence, from index 1 as MakeSentence
    ''' returns it) and the column its lines go to.
    ''' </summary>
    Public MustInherit Class AbstracePrintSentenceCell
        Protected ArraySentence As String()
        Protected mColumCollection As PrintOneLineStringColumList

        ''' <summary> Number of lines of the text (MakeSentence leaves index 0 empty). </summary>
        Public ReadOnly Property LineCount As Integer
            Get
                If ArraySentence Is Nothing OrElse ArraySentence.Length <= 1 Then Return 0
                Return ArraySentence.Length - 1
            End Get
        End Property

        ''' <summary> Line n (1-based), or "" past the end. </summary>
        Public Function GetLine(ByVal n As Integer) As String
            If n < 1 OrElse n > LineCount Then Return ""
            Return If(ArraySentence(n), "")
        End Function

        Public ReadOnly Property ColumCollection As PrintOneLineStringColumList
            Get
                Return mColumCollection
            End Get
        End Property

        ''' <summary>
        ''' Appends this cell's lines to its column, padded with empty lines to argLineCount.
        ''' </summary>
        Friend Sub AddLinesToColum(ByVal argLineCount As Integer)
            If mColumCollection Is Nothing Then Return
            For n As Integer = 1 To argLineCount
                mColumCollection.Add(New PrintOneLineString(GetLine(n), Me, n = 1, n = argLineCount))
            Next
        End Sub

        ''' <summary> An empty cell of the same kind for the given column. </summary>
        Public MustOverride Function CreateNullCell(ByVal argColumCollection As PrintOneLineStringColumList) As AbstracePrintSentenceCell

        ''' <summary> Cell-specific drawing of one line into pdList (cell-list printing). </summary>
        Public MustOverride Sub PrintParts(ByVal argCount As Integer, ByVal printWidth As Integer, ByRef PrintStartTop As Integer, ByVal pdList As List(Of c印刷_Cell), ByVal argOneLineString As PrintOneLineString, ByRef argLeft As Integer, ByVal argWidth As Integer)
    End Class

    ''' <summary> The cells of one row (one record). </summary>
    Public Class PrintSentenceOneLineList
        Inherits List(Of AbstracePrintSentenceCell)

        ''' <summary>
        ''' Writes the row into the columns: every cell gets as many lines as the longest cell (at
        ''' least one), so the row's cells start and end on the same printed lines.
        ''' </summary>
        Public Sub CreatePrintCellList()
            Dim maxLines As Integer = 1
            For Each cell As AbstracePrintSentenceCell In Me
                If cell.LineCount > maxLines Then maxLines = cell.LineCount
            Next
            For Each cell As AbstracePrintSentenceCell In Me
                cell.AddLinesToColum(maxLines)
            Next
        End Sub
    End Class

    ''' <summary> The rows of a report. </summary>
    Public Class PrintSentenceOneLineListGroup
        Inherits List(Of PrintSentenceOneLineList)
    End Class

End Namespace
