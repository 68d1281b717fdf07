''' <summary>
''' Start: part.exe 2 検索フォルダパス Fname [second file].
''' With 検索フォルダパス, GetHolder finds the K files in its subfolders; the second file is the other one found,
''' or args(3) when it is given (チェック判定 = 1). With an empty 検索フォルダパス, the one K file in Fname is
''' merged with the one that ドキュメント内検索 finds under My Documents (チェック判定 = 1).
''' number1 reads each file as Fname\&lt;name&gt;.csv and number2 writes Fname\K&lt;era yyMM&gt;_99.csv.
''' </summary>
Module Program

    Sub Main(args As String())
        Dim processor As New ReturnFormProcessor
        processor.検索フォルダパス = args(1)
        processor.Fname = args(2)
        processor.チェック判定 = If(args.Length > 3, 1, 0)

        If processor.検索フォルダパス <> "" Then
            processor.GetHolder()
        Else
            processor.チェック判定 = 1
            processor.Get給付管理Tempファイル()
            If processor.終了フラグ = 0 Then processor.ドキュメント内検索()
        End If
        If processor.終了フラグ <> 0 Then Exit Sub

        processor.number1()
        If processor.終了フラグ <> 0 Then Exit Sub
        processor.number2()

        MessageBox.Show(processor.ver別, "通知", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Module
