Imports System.Text

Namespace fc
    Partial Public Module fc

        ''' <summary>
        ''' Text helpers. Widths are counted as the forms print them: in Shift_JIS bytes, so a
        ''' full-width character counts 2 and a half-width one 1 ("あA" is 3).
        ''' </summary>
        Public Class s文字関係
            Private Shared ReadOnly mSJIS As Encoding = GetSJIS()
            Private Shared Function GetSJIS() As Encoding
                Return Encoding.GetEncoding(932)
            End Function

            Public Shared Function ToInt(ByVal 値 As Object, Optional ByVal is警告 As Boolean = False) As Integer
                Return fc.ToInt(値, is警告)
            End Function

            Public Shared Function ByteLengthFromString(ByVal s As String) As Integer
                If s Is Nothing Then Return 0
                Return mSJIS.GetByteCount(s)
            End Function
            Public Shared Function LenB(ByVal s As String) As Integer
                Return ByteLengthFromString(s)
            End Function

            ''' <summary>
            ''' The first byteLength Shift_JIS bytes of the text. A full-width character that would
            ''' straddle the end is dropped; with is空白補完 a space then takes its place, so the
            ''' result keeps the exact width ("あいう", 5, True gives "あい ").
            ''' </summary>
            Public Shared Function Mid_半角文字数指定(ByVal s As String, ByVal byteLength As Integer, Optional ByVal is空白補完 As Boolean = False) As String
                If s Is Nothing OrElse byteLength <= 0 Then Return ""
                Dim sb As New StringBuilder
                Dim n As Integer = 0
                For Each c As Char In s
                    Dim w As Integer = mSJIS.GetByteCount(c.ToString())
                    If n + w > byteLength Then
                        If is空白補完 AndAlso n < byteLength Then sb.Append(" "c)
                        Exit For
                    End If
                    sb.Append(c)
                    n += w
                Next
                Return sb.ToString()
            End Function

            ''' <summary>The value in a width of half-width characters, right-aligned ((5, 3) gives "  5") or left-aligned with is左詰め.</summary>
            Public Shared Function To文字列_半角文字数桁固定(ByVal 値 As Object, ByVal 桁数 As Integer, Optional ByVal is左詰め As Boolean = False) As String
                Dim s As String = If(値 Is Nothing, "", 値.ToString())
                Dim pad As Integer = 桁数 - ByteLengthFromString(s)
                If pad > 0 Then s = If(is左詰め, s & New String(" "c, pad), New String(" "c, pad) & s)
                Return s
            End Function

            ''' <summary>The text repeated: (3, "ab") gives "ababab".</summary>
            Public Shared Function RepeatString(ByVal 回数 As Integer, ByVal s As String) As String
                Dim sb As New StringBuilder
                For i As Integer = 1 To 回数
                    sb.Append(s)
                Next
                Return sb.ToString()
            End Function

            ''' <summary>The array grown (or cut) to upper bound n, keeping its items; also returned.</summary>
            Public Shared Function RedimPreserve(Of T)(ByRef arr As T(), ByVal n As Integer) As T()
                If arr Is Nothing Then
                    ReDim arr(n)
                Else
                    ReDim Preserve arr(n)
                End If
                Return arr
            End Function

            ' The markers stored text uses for characters that would break CSV, SQL or JSON:
            ' CR &r_, LF &l_, " &q_, ' &Q_, comma &c_.
            Private Shared ReadOnly mMarks As String()() = {
                New String() {vbCr, "&r_"}, New String() {vbLf, "&l_"}, New String() {"""", "&q_"},
                New String() {"'", "&Q_"}, New String() {",", "&c_"}}

            ''' <summary>
            ''' Replaces CR, LF, quotes and commas by their markers (is改行も False keeps CR and LF). A lone LF (what a
            ''' multi-line text box under Mono gives for Enter) is taken as CR LF first, as a Windows text box gives it.
            ''' </summary>
            Public Shared Function EncodeChar(ByVal s As String, Optional ByVal is改行も As Boolean = True) As String
                If s Is Nothing Then Return ""
                s = ToCrLf(s)
                Dim sb As New StringBuilder
                For Each c As Char In s
                    Dim done As Boolean = False
                    For Each m In mMarks
                        If m(0) = c AndAlso (is改行も OrElse (c <> vbCr AndAlso c <> vbLf)) Then
                            sb.Append(m(1)) : done = True : Exit For
                        End If
                    Next
                    If Not done Then sb.Append(c)
                Next
                Return sb.ToString()
            End Function

            ''' <summary>The text with each lone LF made CR LF ("a" LF "b" gives "a" CR LF "b"); CR LF stays as it is.</summary>
            Friend Shared Function ToCrLf(ByVal s As String) As String
                If s Is Nothing OrElse s.IndexOf(vbLf, StringComparison.Ordinal) < 0 Then Return s
                Return System.Text.RegularExpressions.Regex.Replace(s, "(?<!\r)\n", vbCrLf)
            End Function

            ''' <summary>Back from EncodeChar; a vertical tab (old data) also becomes CR LF. Unknown markers stay.</summary>
            Public Shared Function DecodeChar(ByVal s As String, Optional ByVal is改行も As Boolean = True) As String
                If s Is Nothing Then Return ""
                Dim r As String = s
                If is改行も Then r = r.Replace(vbVerticalTab, vbCrLf)
                For Each m In mMarks
                    If is改行も OrElse (m(0) <> vbCr AndAlso m(0) <> vbLf) Then r = r.Replace(m(1), m(0))
                Next
                Return r
            End Function

            ''' <summary>Half-width digits only, optionally with a leading minus and one decimal point.</summary>
            Public Shared Function Is数値(ByVal s As String, Optional ByVal isマイナス可 As Boolean = False, Optional ByVal is小数点可 As Boolean = False) As Boolean
                If String.IsNullOrEmpty(s) Then Return False
                Dim i As Integer = 0
                If isマイナス可 AndAlso s(0) = "-"c Then i = 1
                Dim digits As Integer = 0, dots As Integer = 0
                For j As Integer = i To s.Length - 1
                    Dim c As Char = s(j)
                    If c >= "0"c AndAlso c <= "9"c Then
                        digits += 1
                    ElseIf c = "."c AndAlso is小数点可 AndAlso dots = 0 Then
                        dots += 1
                    Else
                        Return False
                    End If
                Next
                Return digits > 0
            End Function

            ''' <summary>Every character a half-width digit (and at least one).</summary>
            Public Shared Function Is全部数字(ByVal s As String) As Boolean
                If String.IsNullOrEmpty(s) Then Return False
                Return s.All(Function(c) c >= "0"c AndAlso c <= "9"c)
            End Function

            ''' <summary>The text before the first delimiter (all of it when there is none).</summary>
            Public Shared Function Mid_指定文字直前まで(ByVal s As String, ByVal 区切り As String) As String
                If s Is Nothing Then Return ""
                Dim p As Integer = s.IndexOf(区切り, StringComparison.Ordinal)
                If p < 0 Then Return s
                Return s.Substring(0, p)
            End Function

            ''' <summary>Joins two texts with a separator, leaving it out while the first is empty.</summary>
            Public Shared Function connect文字列(ByVal s1 As String, ByVal s2 As String, ByVal 区切り As String) As String
                If String.IsNullOrEmpty(s1) Then Return If(s2, "")
                Return s1 & 区切り & s2
            End Function

            ''' <summary>Appends to s with the separator between; an empty text is appended as 空の時.</summary>
            Public Shared Sub Append区切文字(ByRef s As String, ByVal text As String, ByVal 区切り As String, Optional ByVal 空の時 As String = "")
                If String.IsNullOrEmpty(text) Then text = 空の時
                s = connect文字列(s, text, 区切り)
            End Sub

            ''' <summary>Full-width hiragana: katakana (full- and half-width) become hiragana, half-width letters full-width.</summary>
            Public Shared Function To全角ひらがな(ByVal s As String) As String
                If String.IsNullOrEmpty(s) Then Return ""
                Dim sb As New StringBuilder
                ' half-width katakana (and their sound marks) to full-width first
                Dim wide As String = s.Normalize(NormalizationForm.FormKC)
                For Each c As Char In wide
                    If c >= ChrW(&H30A1) AndAlso c <= ChrW(&H30F6) Then
                        sb.Append(ChrW(AscW(c) - &H60))
                    ElseIf c >= "!"c AndAlso c <= "~"c Then
                        sb.Append(ChrW(AscW(c) + &HFEE0))
                    ElseIf c = " "c Then
                        sb.Append(ChrW(&H3000))
                    Else
                        sb.Append(c)
                    End If
                Next
                Return sb.ToString()
            End Function

            Public Shared Function Null2String(ByVal o As Object) As String
                If o Is Nothing OrElse TypeOf o Is DBNull Then Return ""
                Return o.ToString()
            End Function

            ''' <summary>The last n characters.</summary>
            Public Shared Function MidRight(ByVal s As String, ByVal n As Integer) As String
                If s Is Nothing Then Return ""
                If n >= s.Length Then Return s
                Return s.Substring(s.Length - n)
            End Function

            ''' <summary>Escapes LIKE wildcards for SQL Server: [ % _ become [[] [%] [_].</summary>
            Public Shared Function Replace_Like文_WildCard(ByVal s As String) As String
                If s Is Nothing Then Return ""
                Return s.Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]")
            End Function

            ''' <summary>
            ''' An address in two lines for a box 幅 half-width characters wide: all on the first line
            ''' when it fits (second line ""), else postcode, prefecture and city first and the rest second.
            ''' </summary>
            Public Shared Function 住所_2行分の編集(ByVal 郵便 As String, ByVal 都道府県 As String, ByVal 市区町村 As String, ByVal その他 As String, ByVal その他2 As String, ByVal 幅 As Integer) As String()
                Dim line As String = (郵便 & " " & 都道府県 & 市区町村 & その他 & その他2).TrimEnd()
                If ByteLengthFromString(line) <= 幅 Then Return New String() {line, ""}
                Return New String() {(郵便 & " " & 都道府県 & 市区町村).TrimEnd(), (その他 & その他2).Trim()}
            End Function

            Private Const よみ表 As String = "あいうえおぁぃぅぇぉゔ|かきくけこがぎぐげご|さしすせそざじずぜぞ|たちつてとだぢづでどっ|なにぬねの|はひふへほばびぶべぼぱぴぷぺぽ|まみむめも|やゆよゃゅょ|らりるれろ|わをんゎ"

            ''' <summary>The kana row a reading starts in (あ行 1 ... わ行 10, as the reading tabs MySelectYomi number them),
            ''' katakana and half-width too; -1 for none.</summary>
            Public Shared Function よみIndex(ByVal よみ As String) As Integer
                If String.IsNullOrEmpty(よみ) Then Return -1
                Dim c As String = To全角ひらがな(よみ.Substring(0, Math.Min(2, よみ.Length))).Substring(0, 1)
                Dim rows() As String = よみ表.Split("|"c)
                For i As Integer = 0 To rows.Length - 1
                    If rows(i).Contains(c) Then Return i + 1
                Next
                Return -1
            End Function

            ''' <summary>A folder path with a trailing backslash.</summary>
            Public Shared Function AppendYenChar(ByVal path As String) As String
                If path Is Nothing Then Return "\"
                If path.EndsWith("\") OrElse path.EndsWith("/") Then Return path
                Return path & "\"
            End Function

            ''' <summary>
            ''' The text split into lines of at most 文字数 full-width characters (2 × 文字数 bytes):
            ''' each paragraph (split at 区切り) is wrapped; item 0 is left empty and lines start at 1.
            ''' An empty paragraph gives an empty line (vbCr with is改行文字), or none with is空行除去.
            ''' </summary>
            Public Shared Function MakeSentence(ByVal s As String, ByVal 文字数 As Integer, Optional ByVal 区切り As String = vbCrLf, Optional ByVal is改行文字 As Boolean = False, Optional ByVal is空行除去 As Boolean = False) As String()
                Dim lines As New List(Of String) From {Nothing}
                Dim limit As Integer = 文字数 * 2
                For Each para As String In Split(If(s, ""), 区切り)
                    If para = "" Then
                        If Not is空行除去 Then lines.Add(If(is改行文字, vbCr, ""))
                        Continue For
                    End If
                    Dim sb As New StringBuilder
                    Dim n As Integer = 0
                    For Each c As Char In para
                        Dim w As Integer = mSJIS.GetByteCount(c.ToString())
                        If n + w > limit AndAlso sb.Length > 0 Then
                            lines.Add(sb.ToString()) : sb.Clear() : n = 0
                        End If
                        sb.Append(c) : n += w
                    Next
                    lines.Add(sb.ToString())
                Next
                Return lines.ToArray()
            End Function
        End Class
    End Module
End Namespace
