' Implements a Japanese-era date entry box with a drop-down button that opens a calendar dialog.
' The box holds a 12-character mask of era name, two-digit year, month and day, with the literals
' 年, 月 and 日 at fixed positions. Each edit takes two steps. TextBox1_KeyDown moves the selection,
' builds the whole new text with replaceSelectedValue, may correct it with parseDate, and stores
' it with a target caret in ValAfterKeyDown and PosAfterKeyDown; TextBox1_TextChanged then
' overwrites whatever the keystroke produced with that stored text. showDate, TextBox1_Leave and
' PictureBox1_Click clear ValAfterKeyDown before they set the text, otherwise the value left by
' the last keystroke would replace theirs.
Imports System.Text

Public Class MyDate

    Dim mPopupCalendar As System.Windows.Forms.Form

    Dim mDateBtnDisp As Boolean = True

    ''' <summary>
    ''' Empty mask of 12 characters, matching DATE_STRING_LENGTH: indices 0–1 are the era name (two
    ''' full-width spaces), 2 a space, 3–4 the year, 5 年, 6–7 the month, 8 月, 9–10 the day and 11 日;
    ''' every position used in KeyDown, replaceSelectedValue and parseDate refers to this layout.
    ''' </summary>
    Private initialValue As String = "　　   年  月  日"
    Private PosAfterKeyDown As Integer  'KeyDown前処理で必要な値をセットし、TextChanged後処理で使用する
    ''' <summary>
    ''' An empty value tells TextBox1_TextChanged to leave the text alone; it is reset at the start
    ''' of each handled keystroke.
    ''' </summary>
    Private ValAfterKeyDown As String  'KeyDown前処理で必要な値をセットし、TextChanged後処理で使用する

    Private mIsDateBtnPushDown As Boolean = False   '日付選択ボタンクリック中か
    Private mIsDateBtnFocus As Boolean = False      '日付選択ボタンフォーカス中（マウスオーバー) か
    ''' <summary>
    ''' Length that TextChanged cuts the pending text to and the last index range
    ''' replaceSelectedValue scans.
    ''' </summary>
    Private Const DATE_STRING_LENGTH As Integer = 12

    ''' <summary>
    ''' プロパティ
    '''     ボタン表示
    ''' </summary>
    ''' <value></value>
    ''' <returns>: 表示するときTrue</returns>
    ''' <remarks></remarks>
    Public Property _MyIsボタン表示() As Boolean
        Get
            Return mDateBtnDisp
        End Get
        Set(ByVal Value As Boolean)
            ' The flag and the picture box's visibility are set together, so the getter reports
            ' what is shown.
            mDateBtnDisp = Value
            Me.PictureBox1.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' プロパティ
    '''     日付を返します（Dateでなければミニマムデートを返します）
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property _My日付() As Date
        Get
            ' Reads the text rather than a stored Date, so the empty mask or a partly typed value
            ' yields DateTime.MinValue instead of an error.
            If FCLib.DateJp.IsDate(TextBox1.Text) Then
                Return FCLib.DateJp.CDate(TextBox1.Text)
            End If
            Return System.DateTime.MinValue
        End Get
        Set(ByVal value As Date)
            ' Goes through showDate so any pending keystroke value is dropped and a date that
            ' mAdo.isNullDate reports as null shows the empty mask.
            showDate(value)
        End Set
    End Property

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() への呼び出しの後で初期化を追加します。
        Me.TextBox1.Text = initialValue
        ' Button visibility is read from mDateBtnDisp here. Setting _MyIsボタン表示 later also
        ' changes PictureBox1.
        Me.PictureBox1.Visible = mDateBtnDisp
    End Sub

    ''' <summary>
    ''' TextBox1に引数valueをセットする
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Private Sub showDate(ByVal value As Date)

        ' Cleared before Text is set, because setting Text raises TextChanged, which would
        ' otherwise put back the value left by the last keystroke.
        ValAfterKeyDown = ""
        If mAdo.isNullDate(value) Then
            TextBox1.Text = initialValue
        Else
            TextBox1.Text = fc.d日付関係.和暦YMD(value)
        End If

    End Sub

    Private Sub TextBox1_Enter(sender As Object, e As System.EventArgs) Handles TextBox1.Enter
        ' With the first-year option on, a year shown as 元 becomes 01 so both year positions hold
        ' digits while editing; because one character turns into two, a caret after 元 moves right
        ' by one, e.g. 元 at index 3 and caret 4 gives caret 5.
        If xData.d日付関係_DATA.JapaneseEraGannenEnabled Then
            Dim pos As Integer = Me.TextBox1.Text.IndexOf("元"c)
            If pos >= 0 Then
                Dim selStart As Integer = TextBox1.SelectionStart
                Me.TextBox1.Text = Me.TextBox1.Text.Replace("元", "01")
                If selStart > pos Then
                    TextBox1.SelectionStart = selStart + 1
                End If
            End If
        End If
    End Sub
    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        If xData.d日付関係_DATA.JapaneseEraGannenEnabled Then
            ' Matches a year of 1 written as a whitespace or 0 followed by 1 before 年, such as
            ' 01年, and on leaving shows it as 元年; ValAfterKeyDown is cleared first so TextChanged
            ' does not undo the replacement.
            Dim m As Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(TextBox1.Text, "[\s0]1年")
            If m.Success Then
                ValAfterKeyDown = ""
                TextBox1.Text = TextBox1.Text.Replace(
                    m.Value,
                    "元年")
            End If
        End If

    End Sub

    '******** Textの入力制御 ********'
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        ' KeyDown does not edit the text itself: it sets the selection so replaceSelectedValue
        ' knows which mask positions to take from a pattern, stores the full result, and lets the
        ' keystroke through so TextChanged can replace what it produced. Keys matching no branch
        ' below are suppressed.
        Dim keyCode As Integer
        Dim era As Integer

        ' The original selection is captured before any branch moves it; later branches compare
        ' against these values.
        Dim textBoxSelectionStart As Integer = TextBox1.SelectionStart
        Dim textBoxSelectionLength As Integer = TextBox1.SelectionLength
        Dim textBoxSelectedText As String = TextBox1.SelectedText

        keyCode = e.KeyCode
        Dim newStr2 As String = ""

        '数字入力（0～9）
        If (keyCode >= Keys.NumPad0 And keyCode <= Keys.NumPad9) Then                  'NumPad（0～9）
            ' Keys.NumPad0 is 96 and Keys.D0 is 48, so subtracting 48 sends keypad digits down the
            ' same paths as top-row digits.
            keyCode = keyCode - 48  '＊＊＊NumPadのキーコードがテンキー数字と異なる為

            '数字入力（A～Z）
        ElseIf TryGetEraByAlphabetKey(CType(keyCode, Keys), era) Then


            ' A letter naming an era is accepted only in the era field (caret 0 or 1); it is then
            ' turned into the digit key ConvertEraToNumberKey gives for that era and follows the
            ' digit path.
            If textBoxSelectionStart > 1 Then
                e.SuppressKeyPress = True
                Exit Sub
            End If

            Dim eraNum As Integer = ConvertEraToNumberKey(era)
            keyCode = eraNum

        End If
        ' Default outcome: caret where it was and no pending text, so keys such as Left or Home
        ' never rewrite the box.
        PosAfterKeyDown = textBoxSelectionStart
        ValAfterKeyDown = ""


        '文字キー
        Select Case keyCode
            Case Keys.Back      'BackSpace
                ' With no selection, Backspace blanks one digit before the caret and skips the
                ' literals: caret 4, 5, 7, 8, 10 or 11 blanks the previous index, caret 6, 9 or 12
                ' sits just after a literal and blanks index caret-2, and caret 1 to 3 clears the
                ' whole era part.
                If textBoxSelectionLength = 0 Then                  '例：「平成19年01月01日」
                    If textBoxSelectionStart = 0 Then               '注意！！ 入力値がない　（例：「平成」）
                        e.SuppressKeyPress = True    ' バックスペース全体(>>)選択後、さらにバックスペースは無効
                        Exit Sub
                    ElseIf textBoxSelectionStart >= 1 _
                    And textBoxSelectionStart <= 3 Then         'SelectionStart：1～3  =1:元<, 2,3:00
                        TextBox1.SelectionStart = 0
                        TextBox1.SelectionLength = fc._MinValue(TextBox1.Text.Length, 3)
                        PosAfterKeyDown = 0
                        ' replaceSelectedValue takes the selected positions from the empty mask,
                        ' so they become placeholders while everything else is kept.
                        ValAfterKeyDown = replaceSelectedValue(initialValue)
                    Else
                        If textBoxSelectionStart = 4 _
                        Or textBoxSelectionStart = 5 _
                        Or textBoxSelectionStart = 7 _
                        Or textBoxSelectionStart = 8 _
                        Or textBoxSelectionStart = 10 _
                        Or textBoxSelectionStart = 11 Then      '「月」「日」（自分自身だけフォーカス→0にする
                            TextBox1.SelectionStart = textBoxSelectionStart - 1
                        Else                                    '「年」「月」（1つ前を選択+0にする
                            TextBox1.SelectionStart = textBoxSelectionStart - 2
                        End If
                        TextBox1.SelectionLength = 1
                        PosAfterKeyDown = TextBox1.SelectionStart
                        ValAfterKeyDown = replaceSelectedValue(initialValue)
                    End If
                Else                    '例：「平成計」、「平成 計」、「平成01年」選択済
                    ' With a selection, a start on the era's second character is pulled back to 0
                    ' with the length grown by one so the end stays put, a start on the separator
                    ' moves to the year, a start just after a literal steps back one; then all
                    ' selected positions are reset to the mask.
                    If textBoxSelectionStart = 1 Then            '「平成」
                        textBoxSelectionStart = 0
                        TextBox1.SelectionStart = textBoxSelectionStart
                        TextBox1.SelectionLength = textBoxSelectionLength + 1
                    ElseIf textBoxSelectionStart = 2 Then       '「平成」
                        textBoxSelectionStart = 3
                        TextBox1.SelectionStart = textBoxSelectionStart
                    ElseIf textBoxSelectionStart = 6 _
                        Or textBoxSelectionStart = 9 _
                        Or textBoxSelectionStart = 12 Then      'あとひとつで0になる
                        textBoxSelectionStart = textBoxSelectionStart - 1
                        TextBox1.SelectionStart = textBoxSelectionStart
                    End If
                    PosAfterKeyDown = textBoxSelectionStart
                    ValAfterKeyDown = replaceSelectedValue(initialValue)
                End If


            Case Keys.Delete    '(Delete)
                If textBoxSelectionLength = 0 Then
                    ' With no selection, Delete on the separator (caret 2) is ignored, at caret 0
                    ' or 1 clears the era part, and at caret 5, 8 or 11, which points at a
                    ' literal, blanks the digit before it instead.
                    If textBoxSelectionStart = 2 Then               'SelectionStart：0～2 、「年」、元が入力されている時は「DELETE」を受け付けない
                        e.SuppressKeyPress = True
                        Exit Sub
                    ElseIf textBoxSelectionStart <= 2 Then
                        TextBox1.SelectionStart = 0
                        TextBox1.SelectionLength = fc._MinValue(TextBox1.Text.Length, 3)
                        PosAfterKeyDown = 0
                        ValAfterKeyDown = replaceSelectedValue(initialValue)
                    Else
                        If textBoxSelectionStart = 5 _
                        Or textBoxSelectionStart = 8 _
                        Or textBoxSelectionStart = 11 Then
                            TextBox1.SelectionStart = textBoxSelectionStart - 1
                            TextBox1.SelectionLength = 1
                            PosAfterKeyDown = TextBox1.SelectionStart
                            ValAfterKeyDown = replaceSelectedValue(initialValue)
                        Else
                            TextBox1.SelectionStart = textBoxSelectionStart
                            If textBoxSelectionStart = 3 _
                                Or textBoxSelectionStart = 6 _
                                Or textBoxSelectionStart = 9 Then
                                TextBox1.SelectionLength = 2
                                PosAfterKeyDown = TextBox1.SelectionStart
                                ' At the first digit of a field (caret 3, 6 or 9) the second digit
                                ' shifts left and a space fills its place: caret 3 on 平成 19年 gives
                                ' 平成 9 年 with the caret staying at 3.
                                ValAfterKeyDown = replaceSelectedValue(Microsoft.VisualBasic.Mid(initialValue, 1, textBoxSelectionStart) & _
                                                                       Microsoft.VisualBasic.Mid(TextBox1.Text, textBoxSelectionStart + 2, 1) & _
                                                                       " " & _
                                                                       Microsoft.VisualBasic.Mid(initialValue, textBoxSelectionStart + 3))
                            Else
                                TextBox1.SelectionLength = 1
                                PosAfterKeyDown = TextBox1.SelectionStart
                                ValAfterKeyDown = replaceSelectedValue(initialValue)
                            End If
                        End If
                    End If
                Else                    '例：「平成計」「平成 計」「平成01年」選択済
                    If textBoxSelectionStart = 1 Then             '「平成」
                        textBoxSelectionStart = 0
                        TextBox1.SelectionStart = textBoxSelectionStart
                    ElseIf textBoxSelectionStart = 2 Then       '「平成」
                        textBoxSelectionStart = 3
                        TextBox1.SelectionStart = textBoxSelectionStart
                    ElseIf textBoxSelectionStart = 6 _
                        Or textBoxSelectionStart = 9 _
                        Or textBoxSelectionStart = 12 Then      'あとひとつで0になる
                        textBoxSelectionStart = textBoxSelectionStart - 1
                        TextBox1.SelectionStart = textBoxSelectionStart
                    End If
                    PosAfterKeyDown = TextBox1.SelectionStart
                    ValAfterKeyDown = replaceSelectedValue(initialValue)
                End If


            Case Else                           '数字
                If (keyCode >= Keys.D0 And keyCode <= Keys.D9) Then
                    ' A digit in the era field picks the era whose ConvertEraToNumberKey digit
                    ' matches; when setNengo finds none it returns an empty string and the key is
                    ' suppressed.
                    If textBoxSelectionStart <= 1 Then
                        'SelectionStart：0～1 、「元」
                        '選択されているものを取り消してSelectionStart：0とする（元）
                        If textBoxSelectionLength > 0 Then
                            If textBoxSelectionStart = 1 Then       'A.平成 ⇒「BackSpace」 ⇒ >>
                                textBoxSelectionStart = 0
                                textBoxSelectionLength = textBoxSelectionLength + 1
                            End If
                        End If
                        Dim newStr3 As String = setNengo(keyCode)
                        If newStr3 <> "" Then

                            ' Without a selection the first two positions are replaced by the era
                            ' name, which the pattern assumes is two characters long; the caret
                            ' then goes to 3, the first year digit.
                            If textBoxSelectionLength = 0 Then      '「）」
                                TextBox1.SelectionStart = 0
                                TextBox1.SelectionLength = fc._MinValue(TextBox1.Text.Length, 2)
                            Else                                    '選択している（「>>」）
                                TextBox1.SelectionStart = textBoxSelectionStart
                                TextBox1.SelectionLength = textBoxSelectionLength
                            End If
                            ValAfterKeyDown = replaceSelectedValue(newStr3 & "   年  月  日")
                            ' parseDate may return a corrected string; when it returns False the
                            ' unchecked replacement stays as the pending value, and every digit
                            ' branch below follows the same rule.
                            If parseDate(textBoxSelectionStart, ValAfterKeyDown, newStr2) Then
                                ValAfterKeyDown = newStr2
                            End If
                            PosAfterKeyDown = 3
                        Else                                '0～4には入らない
                            e.SuppressKeyPress = True
                            Exit Sub
                        End If
                    ElseIf textBoxSelectionStart <= 3 Then
                        'SelectionStart：2～3 、「年」
                        If IsValidEraDecimalYear(Microsoft.VisualBasic.Mid(TextBox1.Text, 1, 2), keyCode) Then
                            TextBox1.SelectionStart = 3
                            TextBox1.SelectionLength = 2
                            ' Keys.D0 is 48, so keyCode - 48 picks the typed digit out of the
                            ' digit string.
                            ValAfterKeyDown = replaceSelectedValue("　　 " & "0123456789".Substring(keyCode - 48, 1) & " 年  月  日")
                            If parseDate(textBoxSelectionStart, ValAfterKeyDown, newStr2) Then
                                ValAfterKeyDown = newStr2
                            End If
                            PosAfterKeyDown = 4
                        Else
                            TextBox1.SelectionStart = 3
                            TextBox1.SelectionLength = 2
                            ValAfterKeyDown = replaceSelectedValue("　　 0" & "0123456789".Substring(keyCode - 48, 1) & "年  月  日")
                            If parseDate(textBoxSelectionStart, ValAfterKeyDown, newStr2) Then
                                ValAfterKeyDown = newStr2
                            End If
                            PosAfterKeyDown = 6
                        End If
                    ElseIf textBoxSelectionStart <= 4 Then
                        'SelectionStart：4～4 、「年」
                        TextBox1.SelectionStart = 4
                        TextBox1.SelectionLength = 1
                        ValAfterKeyDown = replaceSelectedValue("　　  " & "0123456789".Substring(keyCode - 48, 1) & "年  月  日")
                        If parseDate(textBoxSelectionStart, ValAfterKeyDown, newStr2) Then
                            ValAfterKeyDown = newStr2
                        End If
                        PosAfterKeyDown = 6
                    ElseIf textBoxSelectionStart <= 6 Then
                        'SelectionStart：5～6  =「5:月」「6:00」
                        If keyCode <= Keys.D1 Then           'Key:0~1
                            TextBox1.SelectionStart = 6
                            TextBox1.SelectionLength = 2
                            ValAfterKeyDown = replaceSelectedValue("　　   年" & "0123456789".Substring(keyCode - 48, 1) & " 月  日")
                            If parseDate(textBoxSelectionStart, ValAfterKeyDown, newStr2) Then
                                ValAfterKeyDown = newStr2
                            End If
                            PosAfterKeyDown = 7
                        Else
                            TextBox1.SelectionStart = 6
                            TextBox1.SelectionLength = 2
                            ValAfterKeyDown = replaceSelectedValue("　　   年0" & "0123456789".Substring(keyCode - 48, 1) & "月  日")
                            If parseDate(textBoxSelectionStart, ValAfterKeyDown, newStr2) Then
                                ValAfterKeyDown = newStr2
                            End If
                            PosAfterKeyDown = 9
                        End If
                    ElseIf textBoxSelectionStart <= 7 Then
                        'SelectionStart：7～7  =「7:月」
                        TextBox1.SelectionStart = 7
                        TextBox1.SelectionLength = 1
                        ValAfterKeyDown = replaceSelectedValue("　　   年 " & "0123456789".Substring(keyCode - 48, 1) & "月  日")
                        If parseDate(textBoxSelectionStart, ValAfterKeyDown, newStr2) Then
                            ValAfterKeyDown = newStr2
                        End If
                        PosAfterKeyDown = 9
                    ElseIf textBoxSelectionStart <= 9 Then
                        'SelectionStart：8～9  =「8 :月 」「9:0」
                        If keyCode <= Keys.D3 Then           'Key:0~3
                            TextBox1.SelectionStart = 9
                            TextBox1.SelectionLength = 2
                            ValAfterKeyDown = replaceSelectedValue("　　   年  月" & "0123456789".Substring(keyCode - 48, 1) & " 日")
                            If parseDate(textBoxSelectionStart, ValAfterKeyDown, newStr2) Then
                                ValAfterKeyDown = newStr2
                            End If
                            PosAfterKeyDown = 10
                        Else
                            TextBox1.SelectionStart = 9
                            TextBox1.SelectionLength = 2
                            ValAfterKeyDown = replaceSelectedValue("　　   年  月0" & "0123456789".Substring(keyCode - 48, 1) & "日")
                            If parseDate(textBoxSelectionStart, ValAfterKeyDown, newStr2) Then
                                ValAfterKeyDown = newStr2
                            End If
                            PosAfterKeyDown = 12
                        End If
                    ElseIf textBoxSelectionStart <= 10 Then
                        'SelectionStart：10～10  =「10:日」
                        TextBox1.SelectionStart = 10
                        TextBox1.SelectionLength = 1
                        ValAfterKeyDown = replaceSelectedValue("　　   年  月 " & "0123456789".Substring(keyCode - 48, 1) & "日")
                        If parseDate(textBoxSelectionStart, ValAfterKeyDown, newStr2) Then
                            ValAfterKeyDown = newStr2
                        End If
                        PosAfterKeyDown = 12
                    End If
                ElseIf Keys.ControlKey = e.KeyCode Or _
                        Keys.Left = e.KeyCode Or _
                        Keys.Right = e.KeyCode Or _
                        Keys.Home = e.KeyCode Or _
                        Keys.End = e.KeyCode Then
                    'ｘ'何もしない
                ElseIf Keys.A = e.KeyCode And e.Control Then
                    'ｘ'ｃｔｒｌ＋Ａの時は全選択
                    TextBox1.SelectionStart = 0
                    TextBox1.SelectionLength = TextBox1.Text.Length
                Else
                    ' Any other key is suppressed, including letters TryGetEraByAlphabetKey does
                    ' not map to an era.
                    e.SuppressKeyPress = True
                    Exit Sub
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Decides whether key may be a year's tens digit in eraName. An era with a last date limits it
    ''' to the first digit of that date's two-digit year in the Japanese calendar culture, e.g. a
    ''' last year of 31 allows 0 to 3. An era without a last date allows 0 to 9, and a name not
    ''' among the dictionary's values allows nothing.
    ''' </summary>
    Private Shared Function IsValidEraDecimalYear(eraName As String, key As Keys) As Boolean
        Dim dic As SortedDictionary(Of Date, String) = fc.d日付関係.GetJapanaseEras
        If Not dic.ContainsValue(eraName) Then
            Return False
        End If
        Dim liDt As Nullable(Of DateTime) = fc.d日付関係.GetJapaneseEraLastDate(eraName)
        Dim maxKey As Keys
        If liDt IsNot Nothing Then
            Dim s1 As String = liDt.Value.ToString("yy", xData.d日付関係_DATA.JapanseCalendarCultureInfo).Substring(0, 1)
            ' A first digit that forms no Keys name from D0 to D9 makes the check fail.
            If [Enum].TryParse(Of Keys)("D" & s1, maxKey) Then
            Else
                Return False
            End If
        Else
            maxKey = Keys.D9
        End If
        Dim lRet As Integer
        If Keys.D0 <= key AndAlso key <= maxKey Then
            lRet = 1
        Else
            lRet = 0
        End If
        Return lRet <> 0
    End Function

    ''' <summary>
    ''' Turns a digit key into an era name: each calendar era is mapped by ConvertEraToNumberKey and
    ''' the first match wins, and failing that the key is tried as an era letter. With no match the
    ''' era number stays 0 and an empty string is returned.
    ''' </summary>
    Private Shared Function setNengo(ByVal key As Integer) As String
        Dim result As Integer

        Dim myKey As Keys
        Dim era As Integer
        For Each era In xData.d日付関係_DATA.JapanseCalendarCultureInfo.DateTimeFormat.Calendar.Eras
            myKey = ConvertEraToNumberKey(era)
            If myKey <> Keys.None Then
                If myKey = key Then
                    result = era
                    Exit For
                End If
            End If
        Next
        If result <= 0 Then
            If Not TryGetEraByAlphabetKey(CType(key, Keys), result) Then
                Return ""
            End If
        End If
        Return xData.d日付関係_DATA.JapanseCalendarCultureInfo.DateTimeFormat.GetEraName(result)
    End Function

    Private Shared Function TryGetEraByAlphabetKey(ByVal key As Keys, ByRef result As Integer) As Boolean
        ' Only Keys members whose name is one character, the letter keys, are tried; the letter
        ' goes to GetEra of the Japanese calendar culture and a positive era number counts as a
        ' match, while result is left unchanged on failure.
        If key.ToString().Length <> 1 Then
            Return False
        Else
            Dim era As Integer = xData.d日付関係_DATA.JapanseCalendarCultureInfo.DateTimeFormat.GetEra(CStr(key.ToString()(0)))
            If era > 0 Then
                result = era
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Maps era number n to Keys.D(n-1), e.g. era 3 to Keys.D2; an era below 1 or above 10 has no
    ''' such member and gives Keys.None.
    ''' </summary>
    Private Shared Function ConvertEraToNumberKey(ByVal era As Integer) As Keys
        Dim numberKey As Keys = Keys.None
        If [Enum].TryParse(Of Keys)(String.Format("D{0}", era - 1), numberKey) Then
            Return numberKey
        Else
            Return Keys.None
        End If
    End Function


    Private Function replaceSelectedValue(ByVal ptnValue As String) As String

        Dim i As Integer
        Dim newValue As StringBuilder = New StringBuilder

        For i = 0 To fc._MinValue(TextBox1.Text.Length - 1, DATE_STRING_LENGTH - 1)
            If (TextBox1.SelectionStart <= i) And (i < TextBox1.SelectionStart + TextBox1.SelectionLength) Then
                newValue.Append(Mid(ptnValue, i + 1, 1))
            Else
                newValue.Append(Mid(TextBox1.Text, i + 1, 1))
            End If
        Next
        ' After the loop i is one past the last scanned index, so any remaining tail of ptnValue
        ' is appended, which refills a text shorter than the pattern.
        If i <= ptnValue.Length Then
            For j As Integer = i To ptnValue.Length - 1
                newValue.Append(Mid(ptnValue, j + 1, 1))
            Next
        End If
        Return newValue.ToString
    End Function

    '日付形式（00 00 00）に変換。帰ってきた文字列をTextBoxにセットする。
    '変換できなかったらFalseを返す。
    Private Function parseDate(ByVal caretPos As Integer, ByVal inDateStr As String, ByRef ansDateStr As String) As Boolean

        ' caretPos is the selection start before the key, so the flags tell which field was typed:
        ' 0–2 the era (isYearKey), 3–5 the year (isMonthKey), 6–8 the month (isDayKey), 9–11 the
        ' day (isEnd). Each field check rejects only when that field was the one typed.
        Dim isYearKey As Boolean = False
        Dim isMonthKey As Boolean = False
        Dim isDayKey As Boolean = False
        Dim isEnd As Boolean = False

        Dim MM As Integer
        Dim DD As Integer
        Dim maxDay As Integer = 0

        ' Starting from the input means a True result without a correction keeps the text as
        ' typed.
        ansDateStr = inDateStr

        If (caretPos >= 0) And (caretPos <= 2) Then
            isYearKey = True
        ElseIf (caretPos >= 3) And (caretPos <= 5) Then
            isMonthKey = True
        ElseIf (caretPos >= 6) And (caretPos <= 8) Then
            isDayKey = True
        ElseIf (caretPos >= 9) And (caretPos <= 11) Then
            isEnd = True
        End If

        Dim nengo As String = Microsoft.VisualBasic.Mid(inDateStr, 1, 2)

        Dim jpEra As SortedDictionary(Of Date, String) = fc.d日付関係.GetJapanaseEras()
        If Not jpEra.ContainsValue(nengo) Then
            If isYearKey Then
                Return False
            End If
        End If


        Dim isYY As Boolean = fc.s文字関係.Is全部数字(Mid(inDateStr, 4, 2))
        Dim key3Int As Integer
        If Not isYY Then
            key3Int = -1
            If isMonthKey Then
                Return False        'でたらめな値の時
            End If
        Else
            ' Year digits sit at indices 3–4; a value outside 1 to 64 counts as missing (-1).
            key3Int = CInt(Val(Mid(inDateStr, 4, 2)))
            If Not ((key3Int >= 1) And (key3Int <= 64)) Then
                key3Int = -1
                If isMonthKey Then
                    Return False        'でたらめな値の時
                End If
            Else
                If Not nengo = "" Then
                    Dim edate As DateTime? = fc.d日付関係.GetJapaneseEraLastDate(nengo)
                    If isYearKey Then
                        If edate IsNot Nothing Then
                            Dim NengoLastYear As Integer = Integer.Parse(edate.Value.ToString("yy", xData.d日付関係_DATA.JapanseCalendarCultureInfo))
                            ' Typing an era whose last year is below the year already present
                            ' replaces the whole text with that era's last date, e.g. last year 31
                            ' and year 45 give the era's final day.
                            If key3Int > NengoLastYear Then
                                ansDateStr = edate.Value.ToString("g yy", xData.d日付関係_DATA.JapanseCalendarCultureInfo) & edate.Value.ToString("'年'MM'月'dd'日'", xData.d日付関係_DATA.JapanseCalendarCultureInfo)
                                Return True
                            End If
                        End If
                    ElseIf isMonthKey Then
                        If edate IsNot Nothing Then
                            Dim NengoLastYear As Integer = Integer.Parse(edate.Value.ToString("yy", xData.d日付関係_DATA.JapanseCalendarCultureInfo))
                            ' Typing a year past the era's last year returns False, so no
                            ' correction is made and the raw text is kept.
                            If key3Int > NengoLastYear Then
                                Return False
                            End If
                        End If
                    End If

                End If
            End If
        End If

        Dim isMM As Boolean = fc.s文字関係.Is全部数字(Mid(inDateStr, 7, 2))
        Dim key7Int As Integer
        If Not isMM Then
            key7Int = -1
            If isDayKey Then
                Return False        'でたらめな値の時
            End If
        Else
            key7Int = CInt(Val(Mid(inDateStr, 7, 2)))
            If Not ((key7Int >= 1) And (key7Int <= 12)) Then
                key7Int = -1
                If isDayKey Then
                    Return False        'でたらめな値の時
                End If
            End If
        End If

        Dim isDD As Boolean = fc.s文字関係.Is全部数字(Mid(inDateStr, 10, 2))
        Dim key10Int As Integer
        If Not isDD Then
            key10Int = -1
            If isEnd Then
                Return False        'でたらめな値の時
            End If
        Else
            key10Int = CInt(Val(Mid(inDateStr, 10, 2)))
            If Not ((key10Int >= 1) And (key10Int <= 31)) Then
                key10Int = -1
                If isEnd Then
                    Return False        'でたらめな値の時
                End If
            End If
        End If

        If isEnd Then        '「日」ならば、maxDay（入力済み年月で月の末梢日数）が計算できていなければ
            If key7Int < 0 Then     '「不完全値」を返す。
                Return True
            Else
                If Not (key7Int = 0) Then
                    ' When the day was typed, a day over 30 in April, June, September or November
                    ' becomes 30 and over 29 in February becomes 29, with the year right-aligned
                    ' in two places; when the era and year are both known, the final step starts
                    ' again from the input, so this clamp does not carry over.
                    If key7Int = 4 Or key7Int = 6 Or key7Int = 9 Or key7Int = 11 Then
                        If key10Int > 30 Then
                            ansDateStr = Microsoft.VisualBasic.Mid(nengo & "　　", 1, 2) & " " & Microsoft.VisualBasic.Right("  " & Format(fc._MaxValue(0, key3Int), "##"), 2) & "年" & Format(key7Int, "00") & "月30日"
                        End If
                    ElseIf key7Int = 2 Then
                        If key10Int > 29 Then
                            ansDateStr = Microsoft.VisualBasic.Mid(nengo & "　　", 1, 2) & " " & Microsoft.VisualBasic.Right("  " & Format(fc._MaxValue(0, key3Int), "##"), 2) & "年" & Format(key7Int, "00") & "月29日"
                        End If
                    End If
                    If nengo = "" Or key3Int < 0 Then
                        Return True
                    End If
                End If
            End If
        End If

        ' Typed month: an invalid month returns False; with the year or day still missing the text
        ' is returned as typed.
        If isDayKey Then      '「月」を押された場合、「年」が入力されていない時は入力不可
            If key7Int < 1 Then
                Return False
            Else
                If nengo = "" Or key3Int < 1 Or key10Int < 1 Then
                    Return True
                End If
            End If
        End If

        If isMonthKey Then      '「年」を押された場合、「月」「日」が入力されていない時は入力不可
            If key3Int < 1 Then
                Return False
            Else
                If nengo = "" Then
                    Return True
                End If
            End If
        End If

        ' Any missing part keeps the text as typed; only a complete date goes on to the era
        ' checks.
        If (nengo <> "" And (key3Int < 1 Or key7Int < 1 Or key10Int < 1)) Then
            Return True
        Else
            ansDateStr = inDateStr
            If fc.d日付関係.__Is和暦日付_MyDate内部用(ansDateStr) Then
                Return True
            End If

            If jpEra.ContainsValue(nengo) Then
                ' Zero-padded yyMMdd strings compare in date order, e.g. 010115 is below 010501. A
                ' date before the era's first day moves to the previous era's last year, keeping
                ' month and day, or to the era's first date if no era precedes it; a date after
                ' its last day moves to year 01 of the next era.
                Dim inDate = String.Format("{0:00}{1:00}{2:00}", key3Int, key7Int, key10Int)
                Dim firstDate As Nullable(Of DateTime) = fc.d日付関係.GetJapaneseEraFirstDate(nengo)
                If inDate < firstDate.Value.ToString("yyMMdd", xData.d日付関係_DATA.JapanseCalendarCultureInfo) Then
                    ' The era's entry is found by matching its key to firstDate, and the next
                    ' entry in reverse order is the earlier era.
                    Dim beforeEraKey = (From elem In jpEra.Reverse() Skip While elem.Key <> firstDate.Value).Select(Function(e) e.Value).Skip(1).FirstOrDefault

                    If beforeEraKey Is Nothing Then
                        ansDateStr = firstDate.Value.ToString("g yy", xData.d日付関係_DATA.JapanseCalendarCultureInfo) & firstDate.Value.ToString("'年'MM'月'dd'日'", xData.d日付関係_DATA.JapanseCalendarCultureInfo)
                        Return True
                    Else
                        Dim beforeEraDate As Nullable(Of DateTime) = fc.d日付関係.GetJapaneseEraLastDate(beforeEraKey)
                        Dim beforeEraDecimalYear As String = beforeEraDate.Value.ToString("yy", xData.d日付関係_DATA.JapanseCalendarCultureInfo)
                        ansDateStr = String.Format("{0} {1}年{2:00}月{3:00}日", beforeEraKey, beforeEraDecimalYear, key7Int, key10Int)
                        Return True
                    End If
                Else

                    Dim lastDate As DateTime? = fc.d日付関係.GetJapaneseEraLastDate(nengo)
                    If lastDate IsNot Nothing AndAlso inDate > lastDate.Value.ToString("yyMMdd", xData.d日付関係_DATA.JapanseCalendarCultureInfo) Then
                        Dim afterEraKey = (From elem In jpEra Skip While elem.Key <> firstDate.Value).Select(Function(e) e.Value).Skip(1).FirstOrDefault
                        If afterEraKey IsNot Nothing Then
                            ansDateStr = String.Format("{0} {1:00}年{2:00}月{3:00}日", afterEraKey, 1, key7Int, key10Int)
                            Return True
                        End If
                    End If
                End If
            End If

            ' Remaining complete dates fall back to day 28 of the same month and year, a day every
            ' month has.
            ansDateStr = Microsoft.VisualBasic.Mid(nengo & "　　", 1, 2) & " " & Microsoft.VisualBasic.Format(fc._MaxValue(0, key3Int), "00") & "年" & Format(key7Int, "00") & "月28日"
            Return True
        End If
    End Function


    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        ' Runs after the TextBox applied the keystroke: the pending string, cut to 12 characters,
        ' replaces the edited text and the caret goes to the stored position with nothing
        ' selected.
        If ValAfterKeyDown <> "" Then
            TextBox1.Text = Microsoft.VisualBasic.Mid(ValAfterKeyDown, 1, DATE_STRING_LENGTH)
            TextBox1.SelectionStart = PosAfterKeyDown
            TextBox1.SelectionLength = 0
        End If

    End Sub


    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        Dim targetDate As Date

        targetDate = fc.d日付関係.当日()
        ' The calendar opens on the entered date when the text parses, otherwise on the value from
        ' 当日.
        If FCLib.DateJp.IsDate(TextBox1.Text) Then
            targetDate = FCLib.DateJp.CDate(TextBox1.Text)
        End If

        mPopupCalendar = New MyDateForCalendar(targetDate, True)
        ' The button's top-left corner is converted to screen coordinates and the popup is placed
        ' one control height lower, below the box.
        Dim pictureBoxPoint As New Point(PictureBox1.Left, PictureBox1.Top)
        pictureBoxPoint = Me.PointToScreen(pictureBoxPoint)
        mPopupCalendar.Left = pictureBoxPoint.X
        mPopupCalendar.Top = pictureBoxPoint.Y + Me.Height
        mPopupCalendar.ShowDialog(Me)

        ' Only an OK result changes the text; the pending keystroke value is cleared so
        ' TextChanged keeps the chosen date.
        If mPopupCalendar.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.ValAfterKeyDown = ""
            showDate(CType(mPopupCalendar, MyDateForCalendar)._My選択日付)
        End If

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its selected date has been read.
        mPopupCalendar.Dispose()

    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' The pressed and hover flags drive paintDateBtn; each mouse handler invalidates the box
        ' so Paint redraws it in the new state.
        mIsDateBtnPushDown = True
        DirectCast(sender, PictureBox).Invalidate()
    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        mIsDateBtnFocus = True
        DirectCast(sender, PictureBox).Invalidate()
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        ' Leaving clears both flags so a press dragged out of the box does not stay drawn as
        ' pushed.
        mIsDateBtnPushDown = False
        mIsDateBtnFocus = False
        DirectCast(sender, PictureBox).Invalidate()
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        mIsDateBtnPushDown = False
        DirectCast(sender, PictureBox).Invalidate()
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        paintDateBtn(e.Graphics)
    End Sub

    Private Sub paintDateBtn(ByVal g As Graphics)
        Dim rc As New Rectangle
        rc.X = 0
        rc.Y = 0
        ' Width and height less one keep the drawn button border inside the box.
        rc.Width = PictureBox1.Width - 1
        rc.Height = PictureBox1.Height - 1

        ' Pressed takes precedence over hover, and hover over disabled.
        If mIsDateBtnPushDown Then
            ControlPaint.DrawComboButton(g, rc, ButtonState.Pushed)
        ElseIf mIsDateBtnFocus Then
            ControlPaint.DrawComboButton(g, rc, ButtonState.Flat)
        ElseIf Not PictureBox1.Enabled Then
            ControlPaint.DrawComboButton(g, rc, ButtonState.Inactive)
        Else
            ControlPaint.DrawComboButton(g, rc, ButtonState.Normal)
        End If
    End Sub
End Class
