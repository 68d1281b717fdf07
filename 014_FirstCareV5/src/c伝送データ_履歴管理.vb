' Copies every CSV file from the subfolders of the executable's 請求temp folder into a new dated
' folder under 請求データ保存, optionally reordering its rows, and can also reorder files in place.
' s_伝送データ_保存 and SortFiles both call f_copy伝送データ. It reads each file with cCsvFile, sorts the rows
' with cSort明細書関係 when asked, rebuilds the lines in remakeCsv, and writes them under the same
' subfolder and file name. The file wildcard lives in a shared field: SortFiles overwrites it and
' s_伝送データ_保存 resets it on each call.
Imports FCLib

Public Class c伝送データ_履歴管理
    ''' <summary>
    ''' These folder names and the wildcard are assigned at the start of each s_伝送データ_保存 call, and
    ''' f_copy伝送データ reads the wildcard.
    ''' </summary>
    Private Shared m請求フォルダ名 As String
    Private Shared m保存フォルダ名 As String
    Private Shared m請求データ_ワイルドカード As String
    ''' <summary>
    ''' Returns without copying if the temp folder is missing, if no subfolder holds a matching
    ''' file, or if a destination folder cannot be created; the copy result is not passed back.
    ''' </summary>
    Public Shared Sub s_伝送データ_保存(ByVal is請求データをソートして保存 As Boolean)
        m請求フォルダ名 = "請求temp"
        m保存フォルダ名 = "請求データ保存"
        m請求データ_ワイルドカード = "*.csv"
        Dim 請求フォルダ名, 保存フォルダ名 As String
        Dim 結果, b As Boolean
        請求フォルダ名 = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(m請求フォルダ名)
        If Not (fc.fファイル関係.Isフォルダが存在(請求フォルダ名)) Then Exit Sub
        b = False
        ' Only first-level subfolders are checked, and CSV files lying directly in 請求temp are
        ' neither counted nor copied.
        For Each s As String In fc.fファイル関係.フォルダ名の全取得(請求フォルダ名, "*.*")
            If "" = s Then Continue For
            If (fc.fファイル関係.Isファイルが存在(s & "\" & m請求データ_ワイルドカード) = True) Then
                b = True
                Exit For
            End If
        Next
        If (b = False) Then Exit Sub

        保存フォルダ名 = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(m保存フォルダ名)
        If fc.fファイル関係.Isフォルダが存在(保存フォルダ名) = False Then
            If fc.fファイル関係.フォルダを作成(保存フォルダ名) = False Then
                Exit Sub
            End If
        End If

        保存フォルダ名 = 保存フォルダ名 & "\" & fc.d日付関係.和暦YMDHMS(fc.d日付関係.当日(False))
        If fc.fファイル関係.フォルダを作成(保存フォルダ名) = False Then
            Exit Sub
        End If
        結果 = f_copy伝送データ(請求フォルダ名, 保存フォルダ名, is請求データをソートして保存)
    End Sub
    ''' <summary>
    ''' Mirrors each immediate subfolder of the source into the destination and rewrites every
    ''' matching file there, then returns True. When source and destination are the same path, each
    ''' file is overwritten with its rebuilt contents.
    ''' </summary>
    Private Shared Function f_copy伝送データ(ByVal i請求tempフォルダ名 As String, ByVal i請求データ保存フォルダ名 As String, ByVal is請求データをソートして保存 As Boolean) As Boolean
        Dim 請求tempフォルダ名, 請求保存フォルダ名, a保存ファイル名, t伝送データファイル名 As String
        Dim ord As cSort明細書関係
        Dim t請求データ As List(Of List(Of String))
        Dim s文字置き換え1() As String

        For Each 請求tempフォルダ名 In fc.fファイル関係.フォルダ名の全取得(i請求tempフォルダ名, "*.*")
            If "" = 請求tempフォルダ名 Then Continue For
            請求保存フォルダ名 = i請求データ保存フォルダ名 & Mid(請求tempフォルダ名, InStrRev(請求tempフォルダ名, "\"))
            If fc.fファイル関係.Isフォルダが存在(請求保存フォルダ名) = False Then
                fc.fファイル関係.フォルダを作成(請求保存フォルダ名)
            End If
            For Each t伝送データファイル名 In fc.fファイル関係.ファイル名の全取得(請求tempフォルダ名, m請求データ_ワイルドカード)
                If "" = t伝送データファイル名 Then Continue For
                ' Cleared so that no rows from the previous file remain in the variable before the
                ' next read.
                t請求データ = Nothing
                Call cCsvFile.ReadAll(t伝送データファイル名, t請求データ, True)
                If (is請求データをソートして保存 = True) Then
                    ord = New cSort明細書関係
                    ' Rows are paired with their original positions so that ThenBy keeps rows
                    ' whose keys compare equal in file order.
                    t請求データ = t請求データ.Select(Function(item, index) New With {.Index = index, .Item = item}).OrderBy(Function(o) o.Item, ord).ThenBy(Function(o) o.Index).Select(Function(o) o.Item).ToList
                End If
                ' Rebuilding after the sort lets remakeCsv number field 1 and the 8222 serials in
                ' the new order.
                s文字置き換え1 = remakeCsv(t請求データ)
                a保存ファイル名 = 請求保存フォルダ名 & Mid(t伝送データファイル名, InStrRev(t伝送データファイル名, "\"))
                Call cCsvFile.WriteAll(s文字置き換え1, a保存ファイル名, Nothing)
            Next
        Next
        Return True
    End Function
    ''' <summary>
    ''' Sorts and rewrites in place the files matching ワイルドカード in the subfolders of フォルダパス. The
    ''' wildcard stays in the shared field until the next s_伝送データ_保存 call.
    ''' </summary>
    Public Shared Sub SortFiles(ByVal フォルダパス As String, ByVal ワイルドカード As String)
        m請求データ_ワイルドカード = ワイルドカード
        f_copy伝送データ(フォルダパス, フォルダパス, True)
    End Sub
    ''' <summary>
    ''' Strips one enclosing pair of double quotes, so a quoted 08 becomes 08. A value without a
    ''' quote at both ends is returned unchanged, and a lone quote character yields an empty string.
    ''' </summary>
    Private Shared Function TrimD(ByVal s As String) As String
        Dim s1 As String

        If (Mid(s, 1, 1) <> """") Then Return s
        If (Mid(s, Len(s), 1) <> """") Then Return s

        If Len(s) <= 2 Then
            s1 = ""
        Else
            s1 = Mid(s, 2, Len(s) - 2)
        End If
        Return s1
    End Function
    ''' <summary>
    ''' Joins each row's fields with commas into one line, passing most fields through with their
    ''' quotes. An empty input gives an empty array.
    ''' </summary>
    Private Shared Function remakeCsv(ByVal inBuf As List(Of List(Of String))) As String()
        Dim r(inBuf.Count - 1) As String
        Dim serialNo As Integer = 0
        For i = 0 To inBuf.Count - 1
            r(i) = ""
            For ri = 0 To inBuf(i).Count - 1
                If ri > 0 Then r(i) &= ","
                ' Field 1 becomes the 1-based row number without quotes, so the third row gets 3
                ' whatever it held before.
                If ri = 1 Then
                    r(i) &= i + 1
                    Continue For
                End If
                ' For type 2 rows with code 8222, field 9 becomes a quoted two-digit running
                ' number that spans the whole file and restarts only after a 99. For example, read
                ' values 01, 05, 99, 03 are written as 01, 02, 99, 01. A counter that reaches 99
                ' by counting is also written as 99 and then restarts.
                If (("2" = TrimD(inBuf(i)(0))) AndAlso ("8222" = TrimD(inBuf(i)(2)))) And (ri = 9) Then
                    If ("99" = TrimD(inBuf(i)(ri))) Then
                        serialNo = 99
                    Else
                        serialNo += 1
                    End If
                    r(i) &= """" & Format(serialNo, "00") & """"
                    If serialNo = 99 Then
                        serialNo = 0
                    End If
                Else
                    r(i) &= inBuf(i)(ri)
                End If
            Next
        Next
        Return r
    End Function
    Private Class cSort明細書関係
        Implements IComparer(Of List(Of String))
        Implements IComparer

        ''' <summary>
        ''' Nothing sorts first. Each row is turned into an underscore-joined key whose fields
        ''' depend on the record kind, and the keys are ordered with StrComp. Field 0 is tested
        ''' without TrimD here, and raw fields go into the key with their quotes.
        ''' </summary>
        Public Function Compare(ByVal o1 As List(Of String), ByVal o2 As List(Of String)) As Integer Implements IComparer(Of List(Of String)).Compare
            If o1 Is Nothing Then
                If o2 Is Nothing Then
                    Return 0
                Else
                    Return -1
                End If
            ElseIf o2 Is Nothing Then
                If o1 Is Nothing Then
                    Return 0
                Else
                    Return 1
                End If
            End If
            Dim o1data As String = ""
            Dim o2data As String = ""

            ' Field 3 values 02/10, 12 and 11 take precedence over the field 2 codes when the
            ' extra fields are chosen. Codes 12 and 11 append field 9 or field 8 with no
            ' separator.
            If ("2" = o1(0)) Then
                With o1
                    o1data = o1data & o1(0) & "_" & .Item(2) & "_" & .Item(6) & "_" & .Item(7) & "_" & .Item(3)
                    If ("02" = TrimD(.Item(3))) OrElse ("10" = TrimD(.Item(3))) Then
                        o1data = o1data & "_" & .Item(8) & "_" & .Item(9)
                        o1data = o1data & "_" & .Item(10) & "_" & .Item(11) & "_" & .Item(12) & "_" & .Item(19)
                    ElseIf ("12" = TrimD(.Item(3))) Then
                        o1data = o1data & .Item(9)
                    ElseIf ("11" = TrimD(.Item(3))) Then
                        o1data = o1data & .Item(8)
                    ElseIf ("8122" = TrimD(.Item(2))) OrElse ("8123" = TrimD(.Item(2))) Then
                        o1data = o1data & "_" & .Item(8)
                    ElseIf ("8124" = TrimD(.Item(2))) OrElse ("8125" = TrimD(.Item(2))) Then
                        o1data = o1data & "_" & .Item(8) & "_" & .Item(17)
                    ElseIf ("8222" = TrimD(.Item(2))) Then
                        ' Any field 9 value other than 99 is keyed as 00, so such rows tie here
                        ' and keep their file order. Rows with 99 sort after them when the earlier
                        ' key parts match.
                        Dim series_data = TrimD(.Item(9))
                        If ("99" <> series_data) Then
                            series_data = "00"
                        End If
                        o1data = o1data & "_" & .Item(10) & "_" & series_data & "_" & .Item(18) & "_" & .Item(20)
                    End If
                End With
            Else
                ' Other rows are keyed by field 0 alone, so rows sharing that value keep their
                ' file order.
                o1data = o1(0)
            End If

            If ("2" = o2(0)) Then
                With o2
                    o2data = o2data & o2(0) & "_" & .Item(2) & "_" & .Item(6) & "_" & .Item(7) & "_" & .Item(3)
                    If ("02" = TrimD(.Item(3))) OrElse ("10" = TrimD(.Item(3))) Then
                        o2data = o2data & "_" & .Item(8) & "_" & .Item(9)
                        o2data = o2data & "_" & .Item(10) & "_" & .Item(11) & "_" & .Item(12) & "_" & .Item(19)
                    ElseIf ("12" = TrimD(.Item(3))) Then
                        o2data = o2data & .Item(9)
                    ElseIf ("11" = TrimD(.Item(3))) Then
                        o2data = o2data & .Item(8)
                    ElseIf ("8122" = TrimD(.Item(2))) OrElse ("8123" = TrimD(.Item(2))) Then
                        o2data = o2data & "_" & .Item(8)
                    ElseIf ("8124" = TrimD(.Item(2))) OrElse ("8125" = TrimD(.Item(2))) Then
                        o2data = o2data & "_" & .Item(8) & "_" & .Item(17)
                    ElseIf ("8222" = TrimD(.Item(2))) Then
                        Dim series_data = TrimD(.Item(9))
                        If ("99" <> series_data) Then
                            series_data = "00"
                        End If
                        o2data = o2data & "_" & .Item(10) & "_" & series_data & "_" & .Item(18) & "_" & .Item(20)
                    End If
                End With
            Else
                o2data = o2(0)
            End If
            If (StrComp(o1data, o2data) < 0) Then
                Return -1
            ElseIf (StrComp(o1data, o2data) > 0) Then
                Return 1
            End If
            Return 0
        End Function

        ''' <summary>
        ''' Lets the comparer serve non-generic APIs. Arguments that are not List(Of String) make
        ''' CType throw.
        ''' </summary>
        Public Function Compare1(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Return Compare(CType(x, List(Of String)), CType(y, List(Of String)))
        End Function
    End Class
End Class
