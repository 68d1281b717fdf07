Partial Module m印刷処理

    ''' <summary>
    ''' Readies a print job: the direction (横 and A3横 print landscape, A3横 on A3), the first page, no
    ''' cancel, the printable area the callers then lay their cells in (tenths of a millimetre: the paper less
    ''' 10 mm each way, as 012's preview has it); 用紙名 (when given) picks the printer's paper of that name, where a printer is
    ''' installed (with none the preview draws on the default paper).
    ''' </summary>
    Public Sub InitPrintInfo(ByVal pd As System.Drawing.Printing.PrintDocument, ByVal direction As FCLib.en.印刷_方向, ByVal 用紙名 As String)
        PrintDirection = direction
        IsA3 = (direction = FCLib.en.印刷_方向.A3横印刷)
        PrintCurPageNo = 0
        IsPrintCancel = False
        pd.DefaultPageSettings.Landscape = (direction = FCLib.en.印刷_方向.横 OrElse IsA3)
        If IsA3 Then
            PrintableSize = New Rectangle(0, 0, 4200 - 100, 2970 - 100)
        ElseIf direction = FCLib.en.印刷_方向.横 Then
            PrintableSize = New Rectangle(0, 0, 2970 - 100, 2100 - 100)
        Else
            PrintableSize = New Rectangle(0, 0, 2100 - 100, 2970 - 100)
        End If
        If IsA3 AndAlso "" = 用紙名 Then 用紙名 = "A3"
        If "" <> 用紙名 AndAlso pd.PrinterSettings.IsValid Then
            For Each ps As System.Drawing.Printing.PaperSize In pd.PrinterSettings.PaperSizes
                If ps.PaperName.StartsWith(用紙名, StringComparison.OrdinalIgnoreCase) Then
                    pd.DefaultPageSettings.PaperSize = ps
                    Exit For
                End If
            Next
        End If
    End Sub

End Module
