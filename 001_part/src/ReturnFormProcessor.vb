Imports System.IO
Imports System.Globalization

Public Class ReturnFormProcessor

    ''' <summary>
    ''' Root folder that GetHolder scans; only its immediate subfolders are checked for files whose
    ''' names start with K.
    ''' </summary>
    Public 検索フォルダパス As String
    ''' <summary>
    ''' One output row: number2 writes it as 明細レコード, レコード件数 and 文字列 joined by commas, where 文字列
    ''' already holds the remaining fields comma-joined.
    ''' </summary>
    Public Structure DetailRecord
        Public 明細レコード As String
        Public レコード件数 As String
        Public 文字列 As String
    End Structure

    ''' <summary>
    ''' Subfolders of 検索フォルダパス that hold at least one K* file; GetFile reads only the first entry.
    ''' </summary>
    Public aryholder() As String
    ''' <summary>
    ''' Paths of the K* files found; number1 reads the CSV in Fname named after entry 0 and, when
    ''' チェック判定 is 0, after entry 1.
    ''' </summary>
    Public aryfile() As String
    Public filepath As String
    ''' <summary>
    ''' Merged rows, grown with ReDim Preserve as number1 reads; slot 0 is the header taken from the
    ''' first file.
    ''' </summary>
    Public 出力構造体() As DetailRecord
    ''' <summary>
    ''' Set to 1 (missing or wrong file count, or fixed field not 821) or 2 (office field mismatch
    ''' in number1). Methods just exit after setting it, so callers must check it after each call.
    ''' </summary>
    Public 終了フラグ As Integer = 0
    ''' <summary>
    ''' 0 merges two K* files from the same folder; 1 merges one file with でんそう君ファイル(0), taken from
    ''' command-line argument 3 or from the document search.
    ''' </summary>
    Public チェック判定 As Integer = 0

    Public でんそう君フォルダ() As String
    Public でんそう君ファイル() As String
    ''' <summary>
    ''' Distinct six-character year-month values gathered by number1; it starts with one empty slot,
    ''' which the first value found overwrites.
    ''' </summary>
    Public 何月分(0) As String
    Public ver別 As String
    ''' <summary>
    ''' Earliest month in "yyMM" form on the Japanese calendar, set by number2 and used in the
    ''' output file name.
    ''' </summary>
    Public Wareki As String
    Public lzh判定 As Integer

    ''' <summary>
    ''' Folder holding the CSV copies number1 reads, the file number2 writes, and the files
    ''' Get給付管理Tempファイル checks.
    ''' </summary>
    Public Fname As String

    Public ファイル名年月部分() As String

    ''' <summary>
    ''' Changes only rows whose first field starts with "2", editing the array in place: every field
    ''' from index 2 on is wrapped in double quotes unless it already starts with one, so 123
    ''' becomes "123" and an empty field becomes two quote characters.
    ''' </summary>
    Private Sub s_convertFCフォーマット(ByVal ioItems As String())

        If (ioItems Is Nothing OrElse 0 = ioItems.Length) Then Exit Sub
        If "2" <> Mid(ioItems(0), 1, 1) Then Exit Sub

        For i = 2 To UBound(ioItems)
            '17/4/19 既にダブような場合には付けない処理を追加
            If Mid(ioItems(i), 1, 1) <> """" Then
                ioItems(i) = """" & ioItems(i) & """"

            End If
        Next
    End Sub


    ''' <summary>
    ''' Merges two CSV files into 出力構造体 and collects their year-months. File one: row 0 is the
    ''' header, checked and stored in slot 0, then detail rows are appended and its last row is
    ''' dropped. File two: its header is only validated, and every later row is appended. The header
    ''' text then gets "0," and the detail count prepended, and ver別 is built. Needs at least one
    ''' command-line argument, and aryfile, Fname and チェック判定 set beforehand.
    ''' </summary>
    Public Sub number1() '引数なし
        何月分(0) = ""
        Dim i As Integer = 1
        Dim A As Integer
        Dim j As Integer
        Dim B As String
        Dim k As Integer
        Dim Aryreadstring() As String
        Dim monthFound As Integer
        Dim j2 As Integer

        ' The CSV must exist in Fname under the same base name as the first K* file, with a .csv
        ' extension.
        filepath = Fname & "\" & Path.GetFileNameWithoutExtension(aryfile(0)) & ".csv"

        ' iplus counts the rows after the first, which equals the zero-based index of the last
        ' row. A 5-row file gives 4, so the row read when loopCount is 4 is skipped below.
        i = iplus(0)
        Dim loopCount As Integer
        Dim fieldIndex As Integer
        Dim jigyoumoji As String = ""
        Dim kazu As Integer = 0
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(filepath, System.Text.Encoding.GetEncoding("Shift_JIS"))
            MyReader.TextFieldType = FileIO.FieldType.Delimited

            'カンマ区切り
            MyReader.SetDelimiters(",")

            'フィールドが""で囲まれているか
            MyReader.HasFieldsEnclosedInQuotes = False

            j = 0 '全件数
            loopCount = 0 'ループ数
            monthFound = 0 '別まとめ変数１
            jigyoumoji = ""
            Aryreadstring = Nothing
            'データを読み込む
            Do Until MyReader.EndOfData
                Aryreadstring = MyReader.ReadFields()
                If loopCount = 0 Then
                    ' The header's field 7 is kept so the second file's header can be compared
                    ' against it.
                    jigyoumoji = Aryreadstring(7)
                    ReDim Preserve 出力構造体(loopCount)
                    出力構造体(loopCount).明細レコード = Aryreadstring(0)
                    出力構造体(0).レコード件数 = Aryreadstring(1)
                    ' The header text starts at field 4 and each value gets a leading comma. When
                    ' the first argument is "2", field 9 is replaced by 4 (two-file mode) or 1
                    ' (single-file mode).
                    For k = 4 To UBound(Aryreadstring)
                        If k = 9 And チェック判定 = 0 And My.Application.CommandLineArgs(0) = "2" Then
                            出力構造体(loopCount).文字列 &= "," & 4
                        ElseIf k = 9 And チェック判定 = 1 And My.Application.CommandLineArgs(0) = "2" Then
                            出力構造体(loopCount).文字列 &= "," & 1
                        ElseIf k <> 9 And My.Application.CommandLineArgs(0) = "2" Then
                            出力構造体(loopCount).文字列 &= "," & Aryreadstring(k)
                        ElseIf My.Application.CommandLineArgs(0) <> "2" Then
                            出力構造体(loopCount).文字列 &= "," & Aryreadstring(k)
                        End If
                    Next

                    ' String is compared with a number, so the field is converted numerically:
                    ' "0821" passes, and a non-numeric value raises an error rather than showing
                    ' the warning.
                    If Aryreadstring(4) <> 821 Then
                        MessageBox.Show(filepath & "の固定が821ではありません。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        終了フラグ = 1
                        Exit Sub
                    End If
                End If

                ' The header row also reaches this branch. It only re-sizes slot 0 and advances j
                ' to 1, because the With block is skipped for loopCount 0.
                If loopCount <> i Then
                    s_convertFCフォーマット(Aryreadstring)
                    ReDim Preserve 出力構造体(j)
                    If loopCount <> 0 Then
                        With 出力構造体(j)
                            .明細レコード = Aryreadstring(0)
                            ' Detail rows are numbered by their position in the merged array, so
                            ' the first detail row gets 2.
                            .レコード件数 = j + 1
                            For fieldIndex = 2 To UBound(Aryreadstring)
                                ' Characters 2 to 7 of field 3 skip its first character. A quoted
                                ' "201204" yields 201204.
                                If fieldIndex = 3 Then
                                    monthFound = 0
                                    For Each tsuki As String In 何月分
                                        If tsuki = Mid(Aryreadstring(3).ToString, 2, 6) Then
                                            monthFound = 1
                                        End If
                                    Next

                                    ' kazu starts at 0, so the first new value overwrites the
                                    ' initial empty slot instead of adding one.
                                    If monthFound = 0 Then
                                        ReDim Preserve 何月分(kazu)
                                        何月分(kazu) = Mid(Aryreadstring(3).ToString, 2, 6)
                                        kazu = kazu + 1
                                    End If
                                End If
                                ' Detail text starts at field 2 with no leading comma, unlike the
                                ' header text, which begins with a comma.
                                If fieldIndex = 2 Then
                                    .文字列 = Aryreadstring(fieldIndex)
                                Else
                                    .文字列 &= "," & Aryreadstring(fieldIndex)

                                End If
                            Next

                        End With
                    End If
                    j = j + 1
                    loopCount = loopCount + 1
                Else
                    loopCount = loopCount + 1
                End If
            Loop

            i = 1

            ' Two-file mode reads the second K* file's CSV from Fname; single-file mode reads
            ' でんそう君ファイル(0) directly.
            If チェック判定 = 0 Then
                filepath = Fname & "\" & Path.GetFileNameWithoutExtension(aryfile(1)) & ".csv"
            ElseIf チェック判定 = 1 Then
                filepath = でんそう君ファイル(0)
            End If
            ' The count is recomputed for the second file, but the loop below uses loopCount
            ' starting at 1 instead.
            i = iplus(0)
            Using MyReader2 As New Microsoft.VisualBasic.FileIO.TextFieldParser(filepath, System.Text.Encoding.GetEncoding("Shift_JIS"))
                MyReader2.TextFieldType = FileIO.FieldType.Delimited

                'カンマ区切り
                MyReader2.SetDelimiters(",")

                'フィールドが""で囲まれているか
                MyReader2.HasFieldsEnclosedInQuotes = False

                ' Starting at 1 sends only the first row to the validation branch; every later
                ' row, including the last, is appended.
                loopCount = 1 'ループ数
                'データを読み込む
                Do Until MyReader2.EndOfData
                    Aryreadstring = MyReader2.ReadFields()
                    s_convertFCフォーマット(Aryreadstring)

                    If loopCount <> 1 Then
                        ReDim Preserve 出力構造体(j)
                        With 出力構造体(j)
                            .明細レコード = Aryreadstring(0)
                            .レコード件数 = j + 1
                            For j2 = 2 To UBound(Aryreadstring)
                                ' A year-month is collected only when field 7 of the row is
                                ' non-empty.
                                If j2 = 3 And Aryreadstring(7) <> "" Then
                                    monthFound = 0
                                    For Each tsuki As String In 何月分
                                        If tsuki = Mid(Aryreadstring(3).ToString, 2, 6) Then
                                            monthFound = 1
                                        End If
                                    Next
                                    If monthFound = 0 Then
                                        ReDim Preserve 何月分(kazu)
                                        何月分(kazu) = Mid(Aryreadstring(3).ToString, 2, 6)
                                        kazu = kazu + 1
                                    End If
                                End If
                                If j2 = 2 Then
                                    .文字列 = Aryreadstring(j2)
                                Else
                                    .文字列 &= "," & Aryreadstring(j2)
                                End If
                            Next
                        End With
                        j = j + 1
                        loopCount = loopCount + 1
                    Else
                        ' The second header must carry the same field 7 as the first file's
                        ' header, and its field 4 must also be 821.
                        If Aryreadstring(7) <> jigyoumoji Then
                            If チェック判定 = 0 Then
                                MessageBox.Show(aryfile(0) & "と" & aryfile(1) & "の事業所番号が異なります", "警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                終了フラグ = 2
                                Exit Sub
                            ElseIf チェック判定 = 1 Then
                                MessageBox.Show(aryfile(0) & "と" & filepath & "の事業所番号が異なります", "警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                終了フラグ = 2
                                Exit Sub
                            End If

                        ElseIf Aryreadstring(4) <> 821 Then
                            MessageBox.Show(filepath & "の固定が821ではありません。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            終了フラグ = 1
                            Exit Sub
                        End If

                        loopCount = loopCount + 1
                    End If

                Loop

                出力構造体(0).文字列 = "0" & "," & UBound(出力構造体) - 1 & 出力構造体(0).文字列
            End Using
        End Using

        ' Builds one line per collected month, each prefixed by a newline, so ver別 begins with a
        ' newline.
        ver別 = ""
        For Each ym As String In 何月分
            ' A ja-JP culture with JapaneseCalendar makes "gg" the era name and "yy" the era year.
            Dim nn As New System.Globalization.CultureInfo("ja-JP", True)
            nn.DateTimeFormat.Calendar = New JapaneseCalendar
            ' Only the first four characters (the year) are used, with January 1 as the date.
            Dim SEIREKI As Date = New Date(Left(ym, 4), 1, 1)
            Dim 和暦 As String
            和暦 = SEIREKI.ToString("ggyy年", nn)
            If ym <= 201203 Then
                ym = "ver3:　" & 和暦 & Right(ym.ToString, 2) & "月分"
            ElseIf ym >= 201204 Then
                ym = "ver4:　" & 和暦 & Right(ym.ToString, 2) & "月分"
            End If
            ver別 = ver別 & vbNewLine & ym

        Next


    End Sub
    ''' <summary>
    ''' Counts the rows after the first line of whatever filepath currently holds and adds that to
    ''' i, so filepath must be set first. With no As clause the result is an Object. Quote handling
    ''' is left at the parser default, unlike number1's readers. An empty file returns i unchanged.
    ''' </summary>
    Public Function iplus(i As Integer)
        Using Myreader As New Microsoft.VisualBasic.FileIO.TextFieldParser(filepath, System.Text.Encoding.GetEncoding("Shift_JIS"))
            Myreader.TextFieldType = FileIO.FieldType.Delimited

            Myreader.SetDelimiters(",")

            Dim field() As String = Myreader.ReadFields()
            While Not Myreader.EndOfData
                Dim readstring() As String = Myreader.ReadFields()
                i = i + 1
            End While

        End Using
        Return i
    End Function


    ''' <summary>
    ''' Must run after number1. Finds the smallest collected year-month by integer comparison and
    ''' names the output file after it. The header's 文字列 already starts with a comma, so the header
    ''' row comes out as its two fields followed by "0", the count and the header fields.
    ''' </summary>
    Public Sub number2()


        Dim Dat As Integer = 何月分(0)

        For Each K As String In 何月分
            If Dat > CInt(K) Then
                Dat = K

            End If
        Next
        Dim S1 As String
        Dim S2 As String
        ' The integer is turned back into text and read as a date on day 1. 201204 becomes
        ' "2012/04", Wareki becomes "2404", and the file becomes K2404_99.csv.
        Dim SEIREKI As Date = Mid(Dat, 1, 4) & "/" & Mid(Dat, 5, 2)
        Dim nn As New System.Globalization.CultureInfo("ja-JP")
        nn.DateTimeFormat.Calendar = New JapaneseCalendar
        Wareki = SEIREKI.ToString("yyMM", nn)

        ' The output is written as Shift_JIS, the same encoding the input was read with.
        Using sw As New StreamWriter(Fname & "\K" & Wareki & "_99.csv", False, System.Text.Encoding.GetEncoding("Shift_JIS"))


            For Each フィールド In 出力構造体
                S1 = フィールド.明細レコード & "," & フィールド.レコード件数 & "," & フィールド.文字列

                ' Rows whose first field is numerically 3 are written with only their first two
                ' fields.
                If フィールド.明細レコード = 3 Then
                    S1 = フィールド.明細レコード & "," & フィールド.レコード件数
                End If


                sw.WriteLine(S1)
            Next
        End Using

    End Sub
    ''' <summary>
    ''' Has no body; calling it has no effect.
    ''' </summary>
    Public Sub 結合ファイル名の和暦決定()

    End Sub

    ''' <summary>
    ''' Scans the subfolders of 検索フォルダパス and accepts exactly one folder with K* files. Folders
    ''' without K* files leave aryfile untouched, and each matching folder overwrites it from slot
    ''' 0. Two files are needed in mode 0. In mode 1 the folder must hold exactly one, with the
    ''' partner named by command-line argument 3.
    ''' </summary>
    Public Sub GetHolder()
        Dim i As String
        Dim n As Integer
        Dim cnt As Integer
        Dim pathList As String
        n = 0

        If Not Directory.Exists(検索フォルダパス) Then
            MessageBox.Show("給付管理ファイルの入ったフォルダ" & 検索フォルダパス & "が見つかりません。", "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        End If
        For Each folder In Directory.GetDirectories(検索フォルダパス)

            cnt = 0

            For Each foundFile In Directory.GetFiles(folder, "K*")

                ReDim Preserve aryfile(cnt)
                aryfile(cnt) = foundFile
                cnt = cnt + 1

            Next
            If cnt <> 0 Then
                ReDim Preserve aryholder(n)
                aryholder(n) = folder
                n = n + 1
            End If
        Next

        If n = 0 Then
            MessageBox.Show("給付管理ファイルが存在しません", "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        End If

        If n > 1 Then
            pathList = ""
            For Each folder In aryholder
                pathList = pathList & vbNewLine & folder
            Next
            MessageBox.Show("給付管理ファイルが複数フォルダに見つかりました" & vbNewLine & pathList, "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        End If
        ' UBound 0 means exactly one file was found.
        If UBound(aryfile) = 0 Then
            If チェック判定 = 0 Then
                MessageBox.Show("給付管理ファイルは2つ必要です。" & vbNewLine & aryfile(0), "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                終了フラグ = 1
                Exit Sub
            ElseIf チェック判定 = 1 Then
                ' In single-file mode the partner path comes from the fourth command-line
                ' argument.
                If File.Exists(My.Application.CommandLineArgs(3)) Then
                    ReDim でんそう君ファイル(0)
                    ReDim でんそう君フォルダ(0)
                    でんそう君ファイル(0) = My.Application.CommandLineArgs(3)
                    でんそう君フォルダ(0) = Path.GetDirectoryName(でんそう君ファイル(0))
                Else
                    ' After this message the End statement terminates the whole application
                    ' instead of setting 終了フラグ.
                    MessageBox.Show(My.Application.CommandLineArgs(3) & "が存在しません。", "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End
                End If
            End If


        ElseIf (UBound(aryfile) = 1 And チェック判定 = 1) Then
            pathList = ""
            For Each i In aryfile
                pathList = pathList & vbNewLine & i
            Next
            MessageBox.Show("給付管理ファイルが、" & aryholder(0) & "内に2つ以上存在します。" & vbNewLine & pathList, "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        ElseIf UBound(aryfile) > 1 Then
            pathList = ""
            For Each i In aryfile
                pathList = pathList & vbNewLine & i
            Next
            MessageBox.Show("給付管理ファイルが3つ以上存在します。" & vbNewLine & pathList, "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        Else

        End If

    End Sub


    ''' <summary>
    ''' Reads the files of aryholder(0), so GetHolder or other code must fill aryholder first. The
    ''' count rules then match GetHolder's.
    ''' </summary>
    Public Sub GetFile()

        Dim i As Integer
        Dim pathList As String
        Try
            i = 0
            For Each foundFile In Directory.GetFiles(aryholder(0), "K*")

                ReDim Preserve aryfile(i)
                aryfile(i) = foundFile
                i = i + 1
            Next

            If i = 0 Then
                MessageBox.Show("給付管理ファイルが存在しません", "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                終了フラグ = 1
                Exit Sub
            End If
        Catch ex As Exception When Err.Number = 57 'フロッピーを抜く
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        End Try

        If UBound(aryfile) = 0 Then
            If チェック判定 = 0 Then
                MessageBox.Show("給付管理ファイルは2つ必要です。" & vbNewLine & aryfile(0), "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                終了フラグ = 1
                Exit Sub
            ElseIf チェック判定 = 1 Then
                If File.Exists(My.Application.CommandLineArgs(3)) Then
                    ReDim でんそう君ファイル(0)
                    ReDim でんそう君フォルダ(0)
                    でんそう君ファイル(0) = My.Application.CommandLineArgs(3)
                    でんそう君フォルダ(0) = Path.GetDirectoryName(でんそう君ファイル(0))
                Else
                    MessageBox.Show(My.Application.CommandLineArgs(3) & "が存在しません。", "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End
                End If
            End If


        ElseIf (UBound(aryfile) = 1 And チェック判定 = 1) Then
            pathList = ""
            For Each fileName As String In aryfile
                pathList = pathList & vbNewLine & fileName
            Next
            MessageBox.Show("給付管理ファイルが、フロッピー内に2つ以上存在します。" & vbNewLine & pathList, "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        ElseIf UBound(aryfile) > 1 Then
            pathList = ""
            For Each fileName As String In aryfile
                pathList = pathList & vbNewLine & fileName
            Next
            MessageBox.Show("給付管理ファイルが3つ以上存在します。" & vbNewLine & pathList, "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        Else

        End If


    End Sub

    ''' <summary>
    ''' Looks for the partner file in the immediate subfolders of the user's Documents folder,
    ''' skipping three subfolders by exact path match. Exactly one folder holding exactly one K*
    ''' file is accepted, leaving it in でんそう君ファイル(0) and its folder in でんそう君フォルダ(0).
    ''' </summary>
    Public Sub ドキュメント内検索()
        Dim cnt As Integer
        Dim pathList As String
        Dim DocumentPath As String
        DocumentPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        cnt = 0

        If Not Directory.Exists(DocumentPath) Then
            MessageBox.Show("ドキュメントフォルダ" & DocumentPath & "が見つかりません", "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        End If

        For Each folder In Directory.GetDirectories(DocumentPath)
            ' The index restarts for each folder, so でんそう君ファイル ends up holding the last matching
            ' folder's files from slot 0.
            Dim i As Integer = 0
            If folder <> DocumentPath & "\My Music" And
                    folder <> DocumentPath & "\My Pictures" And
                    folder <> DocumentPath & "\My Videos" Then
                For Each foundFile In Directory.GetFiles(folder, "K*")

                    ReDim Preserve でんそう君ファイル(i)
                    でんそう君ファイル(i) = foundFile
                    i = i + 1
                Next
                If i <> 0 Then
                    ReDim Preserve でんそう君フォルダ(cnt)
                    でんそう君フォルダ(cnt) = folder
                    cnt = cnt + 1
                End If
            End If
        Next


        If cnt = 0 Then
            MessageBox.Show("ドキュメント内に、給付管理ファイルが存在しません。", "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        End If

        If cnt > 1 Then
            pathList = ""
            For Each i In でんそう君フォルダ
                pathList = pathList & vbNewLine & i
            Next
            MessageBox.Show("給付管理ファイルがドキュメント内の複数フォルダに見つかりました" & vbNewLine & pathList, "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        End If

        ' UBound above 0 means two or more files in the single matching folder.
        If UBound(でんそう君ファイル) > 0 Then
            pathList = ""
            For Each i In でんそう君ファイル
                pathList = pathList & vbNewLine & i
            Next
            MessageBox.Show("ドキュメント内に給付管理ファイルが2つ以上存在します。" & vbNewLine & pathList, "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        Else

        End If

    End Sub


    ''' <summary>
    ''' Requires exactly one K* file directly in Fname and leaves its path in aryfile(0).
    ''' </summary>
    Public Sub Get給付管理Tempファイル()
        Dim i As Integer = 0
        Dim pathList As String
        For Each foundFile In Directory.GetFiles(Fname, "K*")

            ReDim Preserve aryfile(i)
            aryfile(i) = foundFile
            i = i + 1
        Next


        If i = 0 Then
            MessageBox.Show("給付管理ファイルが存在しません", "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        End If
        If UBound(aryfile) > 0 Then
            pathList = ""
            For Each fileName As String In aryfile
                pathList = pathList & vbNewLine & fileName
            Next

            MessageBox.Show("給付管理ファイルが、給付管理Temp内に2つ以上存在します。" & vbNewLine & pathList, "通知", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            終了フラグ = 1
            Exit Sub
        Else

        End If
    End Sub

End Class
