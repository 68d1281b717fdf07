' Reads and writes the comma-separated files that hold medical insurance claim records, and
' rebuilds the printed statements from them. The restore button handler asks for confirmation, has
' do医療請求CSVデータ読込み fill one list each for 社保, 国保 and 後期 from every CSV under a chosen folder, then
' passes the lists to do医療請求CSVデータ作成 while the shared folder name points at a timestamped backup
' folder. It then renders the forms for each non-empty list into a single preview. Parsing goes
' through readCSV, which rejoins physical lines with is行が継続中, cuts fields with splitCols and maps
' header names onto public fields by reflection.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本

    ''' <summary>
    ''' Builds the whole text in memory: header names are wrapped in double quotes, but data values
    ''' are joined by commas exactly as given, so any quoting a value needs must already be in the
    ''' string. The text is split on CRLF again so WriteAllLines writes each row with
    ''' Encoding.Default, the same encoding readCSV reads with.
    ''' </summary>
    Private Shared Sub writeCSV(ByVal csvFullPath As String, ByVal colList As List(Of String), ByVal valListOfList As List(Of List(Of String)))
        Dim str1 As String = ""
        Dim str2 As String = ""

        For Each i As String In colList
            If "" <> str2 Then str2 &= ","
            str2 &= """" & i & """"
        Next

        str1 &= str2

        For Each valList As List(Of String) In valListOfList
            str2 = ""
            For Each i As String In valList
                If "" <> str2 Then str2 &= ","
                str2 &= i
            Next

            str1 &= vbCrLf & str2
        Next

        IO.File.WriteAllLines(csvFullPath, Split(str1, vbCrLf), System.Text.Encoding.Default)
    End Sub

    Private Sub クライアントForm_btn請求計算_Csv読込み用(sender As Object, e As EventArgs)

        With クライアントForm
            If MsgBox("CSVからデータを復元しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return

            ' New lists are assigned rather than the old ones cleared, so lists handed out earlier
            ' keep their old contents.
            m医療保険請求データリスト_社保 = New List(Of cデータ_医療_保険請求)
            m医療保険請求データリスト_国保 = New List(Of cデータ_医療_保険請求)
            m医療保険請求データリスト_後期 = New List(Of cデータ_医療_保険請求)
            do医療請求CSVデータ読込み(m医療保険請求データリスト_社保, m医療保険請求データリスト_国保, m医療保険請求データリスト_後期)
            ' All three lists are empty both after a cancelled folder dialog and after a read
            ' error, because the loader clears them in either case; nothing is backed up or
            ' printed then.
            If 0 = m医療保険請求データリスト_社保.Count AndAlso 0 = m医療保険請求データリスト_国保.Count AndAlso 0 = m医療保険請求データリスト_後期.Count Then Return

            ' Points the shared folder name at a per-run folder under 強制バックアップ\医療csv編集時, named
            ' from the current time, so each restore gets its own folder.
            m医療_請求Tempフォルダ名 = "強制バックアップ\医療csv編集時\" & fc.d日付関係.__西暦YYYYMMDDHHMMSS_内部用(Now)
            Dim tempFolderPath As String = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(m医療_請求Tempフォルダ名)
            ' A failure to create the folder is only reported; execution still continues to the
            ' CSV write.
            Try
                If Not fc.fファイル関係.Isフォルダが存在(tempFolderPath) Then
                    fc.fファイル関係.フォルダを作成(tempFolderPath)
                End If
            Catch ex As Exception
                '問題発生
                MsgBox("医療 請求データCSV書込処理でエラー発生 - " & ex.Message)
            End Try

            do医療請求CSVデータ作成({m医療保険請求データリスト_社保, m医療保険請求データリスト_国保, m医療保険請求データリスト_後期})

            ' Restores the working folder name, which _do医療請求CSVデータ読込み uses as the dialog's
            ' starting folder, so the next restore does not open in the backup folder.
            m医療_請求Tempフォルダ名 = "請求temp_医療"

            Dim pv As New c印刷プレビュー(en.印刷_方向.縦, "訪問看護療養費明細書")
            Dim コメント_行Sub As New List(Of c印刷_Cell)
            ' Every form call appends its pages to this one list, and コメント_行Sub is shared by all
            ' of them.
            m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))

            ' The 社保 list gets 様式第一, 国保 gets 様式第二 and 後期 gets 様式第三, each followed by 様式第四 on the
            ' same list; an empty list adds no pages.
            If 0 < m医療保険請求データリスト_社保.Count Then
                Print様式第一(m医療保険請求データリスト_社保, コメント_行Sub, m印刷処理.PrintDataListOfList)
                Print様式第四(m医療保険請求データリスト_社保, コメント_行Sub, m印刷処理.PrintDataListOfList)
            End If

            If 0 < m医療保険請求データリスト_国保.Count Then
                Print様式第二(m医療保険請求データリスト_国保, コメント_行Sub, m印刷処理.PrintDataListOfList)
                Print様式第四(m医療保険請求データリスト_国保, コメント_行Sub, m印刷処理.PrintDataListOfList)
            End If

            If 0 < m医療保険請求データリスト_後期.Count Then
                Print様式第三(m医療保険請求データリスト_後期, コメント_行Sub, m印刷処理.PrintDataListOfList)
                Print様式第四(m医療保険請求データリスト_後期, コメント_行Sub, m印刷処理.PrintDataListOfList)
            End If

            pv.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
        End With

    End Sub

    ''' <summary>
    ''' Any exception from reading or parsing is shown in a message box and all three lists are
    ''' cleared, so callers get either a full restore or empty lists, not a partial result.
    ''' </summary>
    Public Shared Sub do医療請求CSVデータ読込み(ByVal i医療保険請求データリスト_社保 As List(Of cデータ_医療_保険請求), ByVal i医療保険請求データリスト_国保 As List(Of cデータ_医療_保険請求), ByVal i医療保険請求データリスト_後期 As List(Of cデータ_医療_保険請求))
        Try
            _do医療請求CSVデータ読込み(i医療保険請求データリスト_社保, i医療保険請求データリスト_国保, i医療保険請求データリスト_後期)
        Catch ex As Exception
            '問題発生
            MsgBox("医療 請求データCSV読込処理でエラー発生 - " & ex.Message)
            i医療保険請求データリスト_社保.Clear()
            i医療保険請求データリスト_国保.Clear()
            i医療保険請求データリスト_後期.Clear()
        End Try
    End Sub
    Private Shared Sub _do医療請求CSVデータ読込み(ByVal i医療保険請求データリスト_社保 As List(Of cデータ_医療_保険請求), ByVal i医療保険請求データリスト_国保 As List(Of cデータ_医療_保険請求), ByVal i医療保険請求データリスト_後期 As List(Of cデータ_医療_保険請求))
        ' Clearing first means a cancelled dialog leaves the lists empty.
        i医療保険請求データリスト_社保.Clear()
        i医療保険請求データリスト_国保.Clear()
        i医療保険請求データリスト_後期.Clear()

        Dim default_csv_folder As String = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(m医療_請求Tempフォルダ名)

        Using fbd As New System.Windows.Forms.FolderBrowserDialog()
            fbd.Description = "フォルダーを選択してください"
            fbd.ShowNewFolderButton = False
            If fc.fファイル関係.Isフォルダが存在(default_csv_folder) Then fbd.SelectedPath = default_csv_folder

            If DialogResult.OK = fbd.ShowDialog() Then
                If Not fc.fファイル関係.Isフォルダが存在(fbd.SelectedPath) Then
                    MsgBox("フォルダが存在しません。 - " & fbd.SelectedPath)
                    Return
                End If

                ' Each entry returned by フォルダ名の全取得 is searched for *.csv files; an empty entry
                ' stands for the selected folder itself.
                Dim dirs As String() = fc.fファイル関係.フォルダ名の全取得(fbd.SelectedPath, "*.*")
                For Each dir As String In dirs
                    Dim sub_dir As String = fbd.SelectedPath
                    If "" <> dir Then sub_dir = dir
                    Dim csvs As String() = fc.fファイル関係.ファイル名の全取得(sub_dir, "*.csv")
                    For Each csv As String In csvs
                        If "" = csv Then Continue For

                        Dim readList As List(Of cデータ_医療_保険請求) = readCSV(csv)
                        For Each kyufu As cデータ_医療_保険請求 In readList
                            ' Records are routed by comparing 保険種類 with the enum member names; a
                            ' value that matches none of 社保, 国保 or 後期, including an empty one,
                            ' goes to the 社保 list.
                            If cデータ_医療_保険請求.en請求区分.社保.ToString = kyufu.保険種類 Then
                                i医療保険請求データリスト_社保.Add(kyufu)
                            ElseIf cデータ_医療_保険請求.en請求区分.国保.ToString = kyufu.保険種類 Then
                                i医療保険請求データリスト_国保.Add(kyufu)
                            ElseIf cデータ_医療_保険請求.en請求区分.後期.ToString = kyufu.保険種類 Then
                                i医療保険請求データリスト_後期.Add(kyufu)
                            Else
                                i医療保険請求データリスト_社保.Add(kyufu)
                            End If
                        Next
                    Next
                Next

                MsgBox("請求CSVから、復元しました - 社保：" & i医療保険請求データリスト_社保.Count & "件 国保：" & i医療保険請求データリスト_国保.Count & "件 後期：" & i医療保険請求データリスト_後期.Count & "件")
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Returns one record per logical row. A file with no lines, or whose first header column is
    ''' not 請求金額 after quote removal, yields an empty list, so other CSV files in the folder are
    ''' skipped.
    ''' </summary>
    Private Shared Function readCSV(ByVal csvFullPath As String) As List(Of cデータ_医療_保険請求)
        Dim ret As New List(Of cデータ_医療_保険請求)
        Dim all As String() = System.IO.File.ReadAllLines(csvFullPath, System.Text.Encoding.Default)
        If 0 = all.Length Then Return ret
        ' Header names are split on plain commas and stripped of all quotes, so a column name
        ' cannot contain a comma.
        Dim cols As String() = Split(all(0), ",")
        For i As Integer = 0 To cols.Length - 1
            cols(i) = Replace(cols(i), """", "")
        Next

        If "請求金額" <> cols(0) Then Return ret

        Dim cQ As String = """"
        For i As Integer = 1 To all.Length - 1
            Dim line As String = all(i)
            While is行が継続中(line) AndAlso i < all.Length - 1 'whileが正解...ifだと、二行続きまで。　レコードは「,」を含むので、ifだと区切りのパースに失敗する。
                i += 1
                ' Rejoining with CRLF restores a line break inside a quoted value. i is advanced
                ' here, so the For resumes after the last consumed line; at the final line the
                ' loop stops even if a quote is still open.
                line &= vbCrLf & all(i)
            End While

            Dim vals As List(Of String) = splitCols(line)

            Dim kyufu As New cデータ_医療_保険請求
            ' For each header column, the public field with the same name receives the converted
            ' value; columns with no matching field are ignored. A row with fewer values than
            ' header columns can throw on vals(j), and the public wrapper then empties all lists.
            For j As Integer = 0 To cols.Length - 1
                For Each field As Reflection.FieldInfo In cデータ_医療_保険請求.MyPublicFields
                    Dim val As String = vals(j)
                    ' Strips one more pair of surrounding quotes left after splitCols, e.g. a cell
                    ' written as """x""" arrives as "x" and becomes x; a value of exactly two
                    ' quote characters is kept as is.
                    If cQ = Mid(val, 1, 1) AndAlso cQ = Mid(val, Len(val)) Then
                        If """""" <> val Then
                            val = Mid(val, 2, Len(val) - 2)
                        End If
                    End If

                    If field.Name = cols(j) Then
                        ' The conversion is chosen by the field's CLR type name; fields of any
                        ' other type keep their defaults.
                        If "String" = field.FieldType.Name Then
                            field.SetValue(kyufu, val)
                        ElseIf "Boolean" = field.FieldType.Name Then
                            ' Only a case-insensitive True gives True; anything else, empty
                            ' included, gives False.
                            field.SetValue(kyufu, CBool(IIf(LCase("True") = LCase(val), True, False)))
                        ElseIf "Int32" = field.FieldType.Name Then
                            Dim isMinus As Boolean = False
                            ' The leading minus is removed and passed to fc.ToInt as a separate
                            ' flag, e.g. -15 is converted from 15 with isMinus True.
                            If "-" = Mid(val, 1, 1) Then
                                isMinus = True
                                val = Mid(val, 2) 'それ以降をイチ。
                            End If
                            field.SetValue(kyufu, fc.ToInt(val, isMinus))
                        ElseIf "DateTime" = field.FieldType.Name Then
                            ' Empty or unparseable dates leave the field unassigned.
                            If "" <> val AndAlso DateJpModule.IsDate(val) Then
                                field.SetValue(kyufu, FCLib.DateJp.CDate(val))
                            End If
                        ElseIf "String[]" = field.FieldType.Name Then
                            ' Arrays are stored as elements joined by ^, so a^b gives a
                            ' two-element array.
                            Dim o As String() = Split(val, "^")
                            If 0 < o.Length Then
                                Dim n(o.Length - 1) As String
                                For k As Integer = 0 To o.Length - 1
                                    n(k) = o(k)
                                Next
                                field.SetValue(kyufu, n)
                            End If
                        ElseIf "Int32[]" = field.FieldType.Name Then
                            ' Each element gets the same minus handling as a single Int32, e.g.
                            ' 3^-2 converts 3, then 2 with isMinus True.
                            Dim o As String() = Split(val, "^")
                            If 0 < o.Length Then
                                Dim n(o.Length - 1) As Integer
                                For k As Integer = 0 To o.Length - 1
                                    Dim v As String = o(k)
                                    Dim isMinus As Boolean = False
                                    If "-" = Mid(v, 1, 1) Then
                                        isMinus = True
                                        v = Mid(v, 2) 'それ以降をイチ。
                                    End If
                                    n(k) = fc.ToInt(v, isMinus)
                                Next
                                field.SetValue(kyufu, n)
                            End If
                        End If

                        Exit For '見つけたら脱出
                    End If
                Next
            Next

            ret.Add(kyufu)
        Next

        Return ret

    End Function

    ''' <summary>
    ''' Scans the line one character at a time. A quote opens a field that runs to the next lone
    ''' quote, and an unquoted field runs to the next comma. For example, "a""b",1 yields a"b and 1.
    ''' </summary>
    Private Shared Function splitCols(ByVal line As String) As List(Of String)
        Dim ret As New List(Of String)
        Dim col As String = ""
        Dim cQ As String = """"
        For i As Integer = 1 To Len(line)
            If cQ = Mid(line, i, 1) Then
                For k As Integer = i + 1 To Len(line)
                    If cQ = Mid(line, k, 1) Then
                        ' Two quotes in a row inside a quoted field are an escaped quote: k moves
                        ' to the second quote, and that quote is appended, so only one of the pair
                        ' is kept.
                        If cQ = Mid(line, k + 1, 1) Then
                            k += 1
                        Else
                            i = k
                            ' A closing quote ends the field. The comma right after it is consumed
                            ' so that the next step does not add an empty field.
                            If "," = Mid(line, i + 1, 1) Then i += 1
                            Exit For
                        End If
                    End If
                    col &= Mid(line, k, 1)
                Next
                ret.Add(col)
                col = ""
            ElseIf "," = Mid(line, i, 1) Then
                'ダブルクォーテーションがない場合
                ret.Add(col)
                col = ""
            Else
                col &= Mid(line, i, 1)
            End If
        Next

        '最後がダブルクォーテーションで終わっていない
        If 0 < Len(line) AndAlso """" <> Mid(line, Len(line)) Then
            ' A line ending in a closing quote already added its last field inside the loop. Any
            ' other non-empty line still holds its final unquoted field, which is empty after a
            ' trailing comma, so 1, gives 1 and an empty string.
            ret.Add(col)
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Pairs each opening quote with the next quote and jumps past it. The result is True only when
    ''' a quote is left unmatched, so an escaped "" pair never changes it. For example, "abc gives
    ''' True and "a""b" gives False.
    ''' </summary>
    Private Shared Function is行が継続中(ByVal line As String) As Boolean
        Dim ret As Boolean = False
        Dim cQ As String = """"
        For i As Integer = 1 To Len(line)
            If cQ = Mid(line, i, 1) Then
                ret = True
                For k As Integer = i + 1 To Len(line)
                    If cQ = Mid(line, k, 1) Then
                        ret = False
                        i = k
                        Exit For
                    End If
                Next
            End If
        Next
        Return ret
    End Function

#Disable Warning BC42105 ' ByRef 変数 'iStr保険種類' に戻り値がありません
    Public Function do医療請求excelデータ_フォルダ準備(ByVal iInt対象年月 As Int32, ByRef iStr保険種類 As String) As Boolean
#Enable Warning BC42105 ' ByRef 変数 'iStr保険種類' に戻り値がありません
        ' When a path is empty, it defaults to the m医療_excelフォルダ名 folder beside the executable, so
        ' both can end up being the same folder.
        If "" = m原本フォルダPath Then m原本フォルダPath = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(m医療_excelフォルダ名)
        If "" = m格納フォルダPath Then m格納フォルダPath = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(m医療_excelフォルダ名)
        ' The month is appended to the stored field itself, so the path grows by one more level on
        ' each call unless the field is emptied first.
        m格納フォルダPath &= "\" & iInt対象年月
        If Not fc.fファイル関係.Isフォルダが存在(m格納フォルダPath) Then
            ' False is returned only when the month folder is missing and creating it fails; an
            ' existing folder counts as success.
            If Not fc.fファイル関係.フォルダを作成(m格納フォルダPath) Then
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub Print様式第四_2Excel(ByVal iDatalist As List(Of cデータ_医療_保険請求))
        Dim コメント_行Common As String = ""
        Dim コメント_行Sub As String = ""
    End Sub

End Class
