' Groups the records by insurer number plus public-expense payer number, keeping first-seen order,
' then cuts each group into pages of five records. A group's last page is padded with blank
' cRecord objects. Each page goes to print様式7_旧_Detail with its offset, and the cells it fills are
' queued on m印刷処理.PrintDataListOfList, one list per page.
Partial Public Class cListRecord

    Public Sub print様式7_旧_DoPrint()
        Dim PrintDataList As New List(Of c印刷_Cell)

        Dim ColumnWidthes As Int16() = New Int16(10) {}

        Dim ListArray() As List(Of cRecord) = New List(Of cRecord)(-1) {}

        Dim ListOfList As New List(Of List(Of cRecord))
        Dim ListOfListIndex As Integer = 0
        Dim ListIndex As Integer = 0
        Dim RecordsOnHokenjoForms() As cRecord = New cRecord(4) {}
        Const MaxRecordOnHokenjoForms As Integer = 5
        Dim Rcb As New List(Of String)
        Dim ResultList As List(Of cRecord)
        Dim NewList As New List(Of cRecord)
        Dim NewListOfList As New List(Of List(Of cRecord))
        Dim ValB As Integer

        ' Builds one bucket per distinct key, so ListArray(i) holds the records for key Rcb(i).
        For Each Record As cRecord In Me._MyListOfRecord
            If Rcb.Contains(Record._証記載保険者番号 & "_" & Record.公費負担者番号) = False Then
                Rcb.Add(Record._証記載保険者番号 & "_" & Record.公費負担者番号)
                ReDim Preserve ListArray(Rcb.Count - 1)
                ListArray(Rcb.Count - 1) = New List(Of cRecord)
            End If
        Next
        ' Keys in Rcb are unique, so each record lands in exactly one bucket, in its original
        ' order.
        For Each Record As cRecord In Me._MyListOfRecord
            For Rcbi As Integer = 0 To Rcb.Count - 1
                If Rcb(Rcbi) = Record._証記載保険者番号 & "_" & Record.公費負担者番号 Then
                    ListArray(Rcbi).Add(Record)
                End If
            Next
        Next

        ' A group joins NewListOfList with its first non-Nothing record, so a bucket with no such
        ' record is dropped.
        For Rcbi As Integer = 0 To ListArray.Length - 1
            NewList = New List(Of cRecord)
            For Each Record As cRecord In ListArray(Rcbi)
                If Record IsNot Nothing Then
                    NewList.Add(Record)
                    If NewList.Count = 1 Then
                        NewListOfList.Add(NewList)
                    End If
                End If
            Next
        Next
        For Each ResultList In NewListOfList
            ' ValB restarts per group, so offsets passed to the detail printer count from the
            ' group's first record.
            ValB = 0
            For ListIndex = 0 To ResultList.Count - 1
                ReDim Preserve RecordsOnHokenjoForms(ListOfListIndex)
                RecordsOnHokenjoForms(ListOfListIndex) = New cRecord
                RecordsOnHokenjoForms(ListOfListIndex) = ResultList(ListIndex)
                ' A short last page is padded to five, e.g. 7 records print as 5, then 2 plus 3
                ' blanks, with ValB 0 then 5.
                If ListIndex = ResultList.Count - 1 Then
                    If RecordsOnHokenjoForms.Length < MaxRecordOnHokenjoForms Then
                        Dim i As Integer = RecordsOnHokenjoForms.Length
                        ReDim Preserve RecordsOnHokenjoForms(MaxRecordOnHokenjoForms - 1)
                        For j As Integer = i To MaxRecordOnHokenjoForms - 1
                            RecordsOnHokenjoForms(j) = New cRecord
                        Next
                    End If
                End If
                ' After a full page, the reset index makes the next ReDim shrink the array to one
                ' slot, so every group starts a fresh page.
                If RecordsOnHokenjoForms.Length = MaxRecordOnHokenjoForms Then
                    PrintDataList = New List(Of c印刷_Cell)
                    print様式7_旧_Detail(PrintDataList, ColumnWidthes, RecordsOnHokenjoForms, ValB)
                    m印刷処理.PrintDataListOfList.Add(PrintDataList)
                    ValB += MaxRecordOnHokenjoForms
                    ListOfListIndex = 0
                Else
                    ListOfListIndex += 1
                End If
            Next
        Next

    End Sub
End Class
