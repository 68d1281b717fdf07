' A date-entry user control for Japanese-era dates. It pairs a TextBox that keeps a fixed
' 12-character layout with a drawn combo-style button that opens a MyDateForCalendar popup.
' KeyDown handles each keystroke. It selects the field region the key affects and precomputes the
' resulting text and caret into ValAfterKeyDown and PosAfterKeyDown, using replaceSelectedValue
' and parseDate. The TextBox's own edit of that selection then raises TextChanged, which writes
' the precomputed text. _My日付 converts between Date and text, and Enter/Leave widen and fold the 元
' year form around editing.
Imports System.Windows.Forms
Imports System.Text.RegularExpressions
Imports System.Globalization

Imports System.Text
Imports FCLib

Public Class MyDate
    ''' <summary>
    ''' Raised by the _My日付 setter when the displayed text changes, and by TextChanged when a
    ''' keystroke leaves a complete valid date with no blank digit before 年, 月 or 日.
    ''' </summary>
    Public Event _MyTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Handlers get the date currently shown (Nothing when none) and can overwrite, by reference,
    ''' the date the popup opens on and the flag handed to MyDateForCalendar, before the popup is
    ''' built.
    ''' </summary>
    Public Event _MyCalendarButtonClick(入力日付 As Date, ByRef 初期表示日付 As Date, ByRef is始めから日付を選択する As Boolean)

    Dim mPopupCalendar As Form
    Dim mDateBtnDisp As Boolean = True
    Dim mIsReadOnly As Boolean = False
    ''' <summary>
    ''' Empty-date template. By 0-based index: 0–1 era, 2 separator space, 3–4 year digits, 5 年, 6–7
    ''' month, 8 月, 9–10 day, 11 日, 12 characters in all. The position arithmetic in KeyDown and
    ''' parseDate relies on this layout, and Delete/Backspace copy template characters into cleared
    ''' fields.
    ''' </summary>
    Dim initialValue As String = "　　   年  月  日"
    ''' <summary>
    ''' PosAfterKeyDown and ValAfterKeyDown are filled in KeyDown and applied in TextChanged; an
    ''' empty ValAfterKeyDown means nothing is pending. TextChanged does not clear it, so code that
    ''' writes the text itself (setter, showDate, Leave, MyCalendarClick) empties it first;
    ''' otherwise the last keystroke's value would overwrite the new text.
    ''' </summary>
    Dim PosAfterKeyDown As Integer
    Dim ValAfterKeyDown As String

    ''' <summary>
    ''' Read only in PictureBox1_Click, where True sets _MyIs月固定 on the popup's MyCalendar1.
    ''' </summary>
    Private mIsカレンダー_翌月翌年_前月前年ボタン非表示 As Boolean = False

    ''' <summary>
    ''' Set True only while Enter and Leave rewrite the 元 year text, so readers can tell those
    ''' rewrites from user edits.
    ''' </summary>
    Public Property NotChanging As Boolean
    ''' <summary>
    ''' Set on GotFocus and consumed by the next MouseDown, so only the first click after focus
    ''' selects all text.
    ''' </summary>
    Dim mIsGotFocus As Boolean = False

    ''' <summary>
    ''' Press and hover state read by paintDateBtn to pick the button look.
    ''' </summary>
    Dim mIsDateBtnPushDown As Boolean = False
    Dim mIsDateBtnFocus As Boolean = False

    Public Property _MyIsボタン表示() As Boolean
        Get
            Return mDateBtnDisp
        End Get
        Set(ByVal value As Boolean)
            mDateBtnDisp = value
            ' Only button visibility follows. _MyIsReadOnly also writes PictureBox1.Visible, so
            ' whichever property is set last decides.
            Me.PictureBox1.Visible = value
        End Set
    End Property

    Public Property _MyIsReadOnly() As Boolean
        Get
            Return mIsReadOnly
        End Get
        Set(ByVal value As Boolean)
            mIsReadOnly = value
            Me.TextBox1.ReadOnly = value
            Me.PictureBox1.Visible = Not value
        End Set
    End Property

    Public Property _My日付() As Date
        Get
            ' Blank text and the template count as valid in _MyIsDate, and _MyCDate returns
            ' Nothing for them. An empty control therefore yields Nothing (Date.MinValue), as does
            ' any invalid text.
            If (_MyIsDate(Me.TextBox1.Text)) Then
                Return _MyCDate(Me.TextBox1.Text)
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal value As Date)
            Dim changed As Boolean = False

            '入力された日付がnullかつ初期表示を表す日付だったら同じ表示だけど
            '登録時はnullだったり、初期表示を表す日付だったりする
            If (mAdo.isNullDate(value) AndAlso Trim(Me.initialValue) = Trim(Me.TextBox1.Text)) Then
            Else
                ' Rebuilds the display text the same way showDate does (first two characters, a
                ' space, the rest), so changed is True only when the visible text will differ. A
                ' null date over the template counts as unchanged.
                Dim tmpYMD As String = fc.d日付関係.和暦YMD(value, False)
                If ((Mid(tmpYMD, 1, 2) & " " & Mid(tmpYMD, 3)) <> Me.TextBox1.Text) Then
                    changed = True
                End If
            End If

            '日付のみ変更・クリア（入力時もこっちを通る）
            ValAfterKeyDown = ""
            ' ValAfterKeyDown was just emptied, so the TextChanged raised by showDate keeps this
            ' text instead of reapplying a pending keystroke value.
            showDate(value)

            ' Raised after the text is written, so handlers reading _My日付 see the new value.
            If (changed) Then
                RaiseEvent _MyTextChanged(Me, New EventArgs)
            End If
        End Set
    End Property

    '2022/12/02 追加
    Public Property _MyIsカレンダー_翌月翌年_前月前年ボタン非表示() As Boolean
        Get
            Return mIsカレンダー_翌月翌年_前月前年ボタン非表示
        End Get
        Set(ByVal value As Boolean)
            mIsカレンダー_翌月翌年_前月前年ボタン非表示 = value
        End Set
    End Property

    Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        Me.TextBox1.Text = Me.initialValue
        Me.PictureBox1.Visible = mDateBtnDisp

    End Sub
    Private Sub showDate(value As Date)

        ' The TextBox background is reset to the control's color on every display, as in
        ' MyDate_Load.
        Me.TextBox1.BackColor = Me.BackColor

        ' A null date shows the template. Otherwise a space is inserted after the first two
        ' characters of the formatted text, so the year starts at index 3 as the layout requires.
        If mAdo.isNullDate(value) Then
            ValAfterKeyDown = ""
            Me.TextBox1.Text = Me.initialValue
        Else
            Dim tmp As String = fc.d日付関係.和暦YMD(value, False)
            Me.TextBox1.Text = Mid(tmp, 1, 2) & " " & Mid(tmp, 3)
        End If

    End Sub

#Region "入力について"
    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        Me.mIsGotFocus = True
    End Sub

    Private Sub TextBox1_Enter(sender As Object, e As EventArgs) Handles TextBox1.Enter
        ' While editing, 元 (one character) is widened to "01" so the year occupies indices 3–4 and
        ' KeyDown's fixed positions hold. A caret that was after 元 moves one further to stay after
        ' the same character; Leave folds the year back.
        If (d日付関係_DATA.JapaneseEraGannenEnabled) Then
            Dim gannenPos As Integer = TextBox1.Text.IndexOf("元"c)
            If (gannenPos >= 0) Then
                Me.NotChanging = True

                Dim keepPos As Integer = TextBox1.SelectionStart
                TextBox1.Text = TextBox1.Text.Replace("元", "01")
                If (keepPos > gannenPos) Then
                    TextBox1.SelectionStart = keepPos + 1
                End If

                Me.NotChanging = False
            End If
        End If
    End Sub

    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        If (d日付関係_DATA.JapaneseEraGannenEnabled) Then
            ' Matches "01年" or " 1年" (a blank or zero before 1). Replacing it with 元年 shortens the
            ' text by one character. ValAfterKeyDown is cleared first so TextChanged does not
            ' overwrite the folded text.
            Dim match = Regex.Match(TextBox1.Text, "[\s0]1年")
            If (match.Success) Then
                Me.NotChanging = True

                ValAfterKeyDown = ""
                TextBox1.Text = TextBox1.Text.Replace(match.Value, "元年")

                Me.NotChanging = False
            End If
        End If
    End Sub

    Private Sub TextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles TextBox1.MouseDown
        With TextBox1

            'マウスクリック・・最初にフォーカスが入った時だけ、全域選択
            If mIsGotFocus Then
                ' Only the first click after focus selects everything; later clicks place the
                ' caret normally.
                Debug.Print("MyDate TextBox GotFocus!!!!!!")
                .SelectionStart = 0
                .SelectionLength = .Text.Length
                Me.mIsGotFocus = False
            End If

        End With

    End Sub

    ''' <summary>
    ''' Each key is handled in two ways. The affected field region is selected, so the TextBox's own
    ''' edit (deleting or replacing the selection) raises TextChanged. The final text is computed
    ''' into ValAfterKeyDown and the caret into PosAfterKeyDown, which TextChanged then applies.
    ''' Keys that are neither digits, Backspace, Delete nor navigation are suppressed.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown

        Dim cursorPos = TextBox1.SelectionStart
        Dim keyCode = e.KeyCode
        Dim selectedLength = TextBox1.SelectionLength
        Dim selectedText = TextBox1.SelectedText

        Dim addAtCursorBefore As Integer

        'テンキーの場合
        If (Keys.NumPad0 <= keyCode And keyCode <= Keys.NumPad9) Then
            'テンキーとその他キーを同一視する
            keyCode = keyCode - 48
        ElseIf (TryGetEraByAlphabetKey(e.KeyCode, addAtCursorBefore)) Then
            ' Numpad keys were shifted by 48 just above (NumPad0 96 becomes D0 48) so both digit
            ' rows share one branch. An era letter key is accepted only with the caret at 0 or 1;
            ' elsewhere it is dropped. In the era region its era number n becomes digit key Dn-1,
            ' so the digit branch selects that era through setNengo.
            If cursorPos > 1 Then
                e.SuppressKeyPress = True
                Exit Sub
            Else
                keyCode = ConvertEraToNumberKey(addAtCursorBefore)
            End If
        End If

        'キー押下後はバリデーション結果を未解決状態に戻す
        PosAfterKeyDown = cursorPos
        ' Cleared before the Select, so a key that computes no value leaves nothing pending for
        ' TextChanged.
        ValAfterKeyDown = ""

        Select Case keyCode

#Region "BackSpaceキー入力時処理"
            Case Keys.Back

                If 0 = selectedLength Then
                    ' At caret 0 there is nothing to the left to erase.
                    If 0 = cursorPos Then
                        e.SuppressKeyPress = True
                        Exit Sub
                    ElseIf 1 <= cursorPos And cursorPos <= 3 Then
                        'キャレットが「年」領域内にある場合
                        '年選択
                        TextBox1.SelectionStart = 0
                        ' A caret at 1–3 touches the era or separator, so indices 0–2 are cleared
                        ' together to template characters and the caret returns to 0.
                        TextBox1.SelectionLength = Math.Min(TextBox1.Text.Length, 3)

                        PosAfterKeyDown = 0
                        ValAfterKeyDown = replaceSelectedValue(Me.initialValue)
                    Else
                        'キャレットが「年」以外の領域内にある場合
                        'ひとつ前の文字を選択
                        If 4 = cursorPos Or 5 = cursorPos Or 7 = cursorPos Or 8 = cursorPos Or 10 = cursorPos Or 11 = cursorPos Then
                            'ひとつ前が数字の場合、その文字を選択
                            TextBox1.SelectionStart = cursorPos - 1
                        Else
                            'ひとつ前が「年、月、日」の場合はふたつ前の文字を選択
                            TextBox1.SelectionStart = cursorPos - 2
                        End If
                        ' Carets 4, 5, 7, 8, 10 and 11 sit right after a digit. Carets 6, 9 and 12
                        ' sit after 年, 月 or 日, so the digit two back is chosen. Example: caret 9
                        ' selects index 7, the month's second digit, which becomes a space with
                        ' the caret left on 7.
                        TextBox1.SelectionLength = 1

                        PosAfterKeyDown = TextBox1.SelectionStart
                        ValAfterKeyDown = replaceSelectedValue(Me.initialValue)
                    End If
                Else
                    ' With a selection, its start is moved off non-digit positions: start 1 widens
                    ' to the whole era, start 2 skips the separator, and starts 6, 9 and 12 step
                    ' back one. The selected characters then become template characters.
                    If 1 = cursorPos Then
                        '元号・年
                        cursorPos = 0
                        TextBox1.SelectionStart = cursorPos
                        TextBox1.SelectionLength = selectedLength + 1
                    ElseIf 2 = cursorPos Then
                        '年開始位置
                        cursorPos = 3
                        TextBox1.SelectionStart = cursorPos
                    ElseIf 6 = cursorPos Or 9 = cursorPos Or 12 = cursorPos Then
                        '年月日終了位置（or月日終了位置）
                        cursorPos = cursorPos - 1
                        TextBox1.SelectionStart = cursorPos
                    End If

                    PosAfterKeyDown = cursorPos
                    ValAfterKeyDown = replaceSelectedValue(Me.initialValue)

                End If
#End Region

#Region "Deleteキー入力時処理"
            Case Keys.Delete
                If 0 = selectedLength Then

                    ' Delete on the separator space (index 2) does nothing.
                    If 2 = cursorPos Then
                        e.SuppressKeyPress = True
                        Exit Sub
                    ElseIf cursorPos <= 2 Then
                        '元号・年
                        TextBox1.SelectionStart = 0
                        TextBox1.SelectionLength = Math.Min(TextBox1.Text.Length, 3)

                        PosAfterKeyDown = 0
                        ValAfterKeyDown = replaceSelectedValue(Me.initialValue)

                    ElseIf 5 = cursorPos Or 8 = cursorPos Or 11 = cursorPos Then
                        'キャレット位置の文字が「年、月、日」の場合
                        'ひとつ前の数字を選択
                        TextBox1.SelectionStart = cursorPos - 1
                        ' Carets 5, 8 and 11 sit before 年, 月 or 日, so the digit just before it is
                        ' cleared instead and the caret moves onto it.
                        TextBox1.SelectionLength = 1

                        PosAfterKeyDown = TextBox1.SelectionStart
                        ValAfterKeyDown = replaceSelectedValue(Me.initialValue)
                    Else

                        TextBox1.SelectionStart = cursorPos
                        If 3 = cursorPos Or 6 = cursorPos Or 9 = cursorPos Then
                            TextBox1.SelectionLength = 2
                            PosAfterKeyDown = TextBox1.SelectionStart
                            ' At a field start (3, 6 or 9) the second digit moves into the first
                            ' and the second becomes blank. Example: month "12" with caret 6
                            ' becomes "2 ". The pattern is the template up to the caret, that
                            ' digit, a space, then the template again, keeping 12 characters.
                            ValAfterKeyDown = replaceSelectedValue(Mid(initialValue, 1, cursorPos) & Mid(TextBox1.Text, cursorPos + 2, 1) & " " & Mid(initialValue, cursorPos + 3))
                        Else
                            TextBox1.SelectionLength = 1
                            PosAfterKeyDown = TextBox1.SelectionStart
                            ValAfterKeyDown = replaceSelectedValue(Me.initialValue)
                        End If
                    End If
                Else
                    ' Same selection adjustments as Backspace, except that a start of 1 keeps its
                    ' length.
                    If 1 = cursorPos Then
                        '元号・年
                        cursorPos = 0
                        TextBox1.SelectionStart = cursorPos

                    ElseIf 2 = cursorPos Then
                        '年開始位置
                        cursorPos = 3
                        TextBox1.SelectionStart = cursorPos
                    ElseIf 6 = cursorPos Or 9 = cursorPos Or 12 = cursorPos Then
                        '年月日終了位置
                        cursorPos = cursorPos - 1
                        TextBox1.SelectionStart = cursorPos
                    End If

                    PosAfterKeyDown = TextBox1.SelectionStart

                    ValAfterKeyDown = replaceSelectedValue(Me.initialValue)
                End If

#End Region

#Region "数値入力時処理"
            Case 48 To 57
                If cursorPos <= 1 Then
                    '「元号・年」領域内の場合、

                    If 0 < selectedLength Then
                        '元号だけでも1文字選択されている状態で数字入力されたら
                        '全部選択とみなす
                        If 1 = cursorPos Then
                            cursorPos = 0
                            selectedLength = selectedLength + 1
                        End If
                    End If

                    ' setNengo maps the digit to an era name; an unknown digit is dropped. With no
                    ' selection the two era characters are replaced; otherwise at least two
                    ' characters from the selection start are. Year, month and day reset to the
                    ' template, and the caret goes to the year start (3).
                    Dim eraUni As String = setNengo(keyCode)
                    If eraUni = "" Then
                        e.SuppressKeyPress = True
                    Else
                        If selectedLength = 0 Then
                            '「年月日」を入力値初期化
                            TextBox1.SelectionStart = 0
                            TextBox1.SelectionLength = Math.Min(TextBox1.Text.Length, 2)
                        Else
                            TextBox1.SelectionStart = cursorPos
                            TextBox1.SelectionLength = Math.Max(selectedLength, 2)
                        End If
                        ValAfterKeyDown = replaceSelectedValue(eraUni & "   年  月  日")

                        Dim dateStr As String = ""
                        ' On True, parseDate's corrected text replaces the candidate; on False,
                        ' the candidate stays as built. Each digit branch below follows this same
                        ' pattern.
                        If parseDate(cursorPos, ValAfterKeyDown, dateStr) Then
                            ValAfterKeyDown = dateStr
                        End If

                        PosAfterKeyDown = 3
                    End If
                ElseIf cursorPos <= 3 Then
                    '「年」開始位置の場合、
                    '「年」を選択
                    TextBox1.SelectionStart = 3
                    TextBox1.SelectionLength = 2

                    ' Caret 2 or 3: the digit goes to index 3, index 4 is blanked, and the caret
                    ' waits at 4 for the second year digit.
                    ValAfterKeyDown = replaceSelectedValue("　　 " & "0123456789".Substring(keyCode - 48, 1) & " 年  月  日")

                    Dim dateStr As String = ""
                    If parseDate(cursorPos, ValAfterKeyDown, dateStr) Then
                        ValAfterKeyDown = dateStr
                    End If


                    PosAfterKeyDown = 4

                ElseIf cursorPos <= 4 Then
                    '「年」二文字目開始位置の場合、
                    '「年」２文字目を選択する
                    TextBox1.SelectionStart = 4
                    TextBox1.SelectionLength = 1
                    ' Second year digit at index 4; the caret jumps over 年 to the month at 6.
                    ValAfterKeyDown = replaceSelectedValue("　　  " & "0123456789".Substring(keyCode - 48, 1) & "年  月  日")

                    Dim dateStr As String = ""
                    If parseDate(cursorPos, ValAfterKeyDown, dateStr) Then
                        ValAfterKeyDown = dateStr
                    End If

                    PosAfterKeyDown = 6

                ElseIf cursorPos <= 6 Then
                    '「月」開始位置の場合、
                    '「月」を選択する。
                    If (keyCode <= 49) Then
                        ' A month starting with 0 or 1 (key code 49 or less) may take a second
                        ' digit, so index 7 is blanked and the caret goes to 7. Any larger digit
                        ' can only be a one-digit month, so it is written as "0d" and the caret
                        ' jumps to the day at 9. Example: pressing 3 gives "03".
                        TextBox1.SelectionStart = 6
                        TextBox1.SelectionLength = 2
                        ValAfterKeyDown = replaceSelectedValue("　　   年" & "0123456789".Substring(keyCode - 48, 1) & " 月  日")

                        Dim dateStr As String = ""
                        If parseDate(cursorPos, ValAfterKeyDown, dateStr) Then
                            ValAfterKeyDown = dateStr
                        End If

                        PosAfterKeyDown = 7
                    Else
                        TextBox1.SelectionStart = 6
                        TextBox1.SelectionLength = 2
                        ValAfterKeyDown = replaceSelectedValue("　　   年0" & "0123456789".Substring(keyCode - 48, 1) & "月  日")

                        Dim dateStr As String = ""
                        If parseDate(cursorPos, ValAfterKeyDown, dateStr) Then
                            ValAfterKeyDown = dateStr
                        End If

                        PosAfterKeyDown = 9
                    End If
                ElseIf cursorPos <= 7 Then
                    '「月」二文字目開始位置の場合、
                    '「月」２文字目を選択する。
                    TextBox1.SelectionStart = 7
                    TextBox1.SelectionLength = 1
                    ValAfterKeyDown = replaceSelectedValue("　　   年 " & "0123456789".Substring(keyCode - 48, 1) & "月  日")

                    Dim dateStr As String = ""
                    If parseDate(cursorPos, ValAfterKeyDown, dateStr) Then
                        ValAfterKeyDown = dateStr
                    End If


                    PosAfterKeyDown = 9

                ElseIf cursorPos <= 9 Then
                    '「日」開始位置の場合、
                    '「日」を選択する。
                    If (keyCode <= 51) Then
                        ' Day follows the same rule: 0–3 (key code 51 or less) may take a second
                        ' digit, with the caret at 10. A digit of 4–9 becomes "0d" and the caret
                        ' goes past 日 to 12.
                        TextBox1.SelectionStart = 9
                        TextBox1.SelectionLength = 2
                        ValAfterKeyDown = replaceSelectedValue("　　   年  月" & "0123456789".Substring(keyCode - 48, 1) & " 日")

                        Dim dateStr As String = ""
                        If parseDate(cursorPos, ValAfterKeyDown, dateStr) Then
                            ValAfterKeyDown = dateStr
                        End If


                        PosAfterKeyDown = 10
                    Else
                        TextBox1.SelectionStart = 9
                        TextBox1.SelectionLength = 2
                        ValAfterKeyDown = replaceSelectedValue("　　   年  月0" & "0123456789".Substring(keyCode - 48, 1) & "日")

                        Dim dateStr As String = ""
                        If parseDate(cursorPos, ValAfterKeyDown, dateStr) Then
                            ValAfterKeyDown = dateStr
                        End If


                        PosAfterKeyDown = 12
                    End If

                ElseIf cursorPos <= 10 Then
                    '「日」二文字目開始位置の場合、
                    '「日」２文字目を選択する。
                    TextBox1.SelectionStart = 10
                    TextBox1.SelectionLength = 1
                    ValAfterKeyDown = replaceSelectedValue("　　   年  月 " & "0123456789".Substring(keyCode - 48, 1) & "日")

                    Dim dateStr As String = ""
                    If parseDate(cursorPos, ValAfterKeyDown, dateStr) Then
                        ValAfterKeyDown = dateStr
                    End If

                    PosAfterKeyDown = 12
                End If
#End Region

#Region "その他"
            Case Else
                ' Navigation keys and Ctrl keep their default behaviour and Ctrl+A selects all.
                ' Every other key is suppressed so typed characters cannot break the fixed layout.
                If (Keys.ControlKey = e.KeyCode Or Keys.Left = e.KeyCode Or Keys.Right = e.KeyCode Or Keys.Home = e.KeyCode Or Keys.End = e.KeyCode) Then
                    'カーソル移動・Ctrlキーはそのまま処理させる
                    Exit Sub
                End If
                If (Keys.A = e.KeyCode And e.Control) Then
                    'すべて選択
                    TextBox1.SelectionStart = 0
                    TextBox1.SelectionLength = TextBox1.Text.Length
                    Exit Sub
                End If

                e.SuppressKeyPress = True
#End Region

        End Select

    End Sub

    ''' <summary>
    ''' Searches the Japanese calendar's eras for the one whose digit key (era n ↔ Dn-1) equals key;
    ''' eras with no digit key are skipped. Example: key 50 (D2) matches era 3. If none matches,
    ''' eraCode stays 0 and key is tried as a letter key. An empty string means no era was found.
    ''' </summary>
    Friend Shared Function setNengo(key As Integer) As String
        Dim eraCode As Integer

        For Each era As Integer In d日付関係_DATA.JapanseCalendarCultureInfo.DateTimeFormat.Calendar.Eras
            Dim eraNumber = ConvertEraToNumberKey(era)
            If eraNumber <> Keys.None AndAlso eraNumber = key Then
                eraCode = era
                Exit For
            End If
        Next
        If eraCode <= 0 Then
            If Not TryGetEraByAlphabetKey(key, eraCode) Then
                Return ""
            End If
        End If

        Return d日付関係_DATA.JapanseCalendarCultureInfo.DateTimeFormat.GetEraName(eraCode)
    End Function

    Friend Shared Function TryGetEraByAlphabetKey(key As Keys, ByRef result As Integer) As Boolean
        ' Among Keys names only the letters A–Z are one character long (digits are D0–D9), so any
        ' other key fails here. The letter is then resolved by the culture's GetEra, where a
        ' result of 0 or below means no era.
        Dim e = key.ToString()
        If e.Length <> 1 Then
            Return False
        End If
        Dim era = d日付関係_DATA.JapanseCalendarCultureInfo.DateTimeFormat.GetEra(e(0))
        If era > 0 Then
            result = era
            Return True
        Else
            Return False
        End If
    End Function

    Friend Shared Function ConvertEraToNumberKey(era As Integer) As Keys
        Dim key As Keys = Keys.None
        ' era − 1 is formatted as "D0".."D9", which parses to a digit key. Era 11 or more gives
        ' "D10" and so on, which is no Keys name, so Keys.None is returned. Example: era 5 gives
        ' "D4".
        If [Enum].TryParse(Of Keys)(String.Format("D{0}", era - 1), key) Then
            Return key
        End If
        Return Keys.None
    End Function

    ''' <summary>
    ''' Builds the text that replacing the current selection would produce. Indices inside the
    ''' selection take ptnValue's character at the same index; all others keep the current text's
    ''' character. Only the first 12 indices are read from the text, and if the text is shorter than
    ''' ptnValue the tail comes from ptnValue.
    ''' </summary>
    Private Function replaceSelectedValue(ptnValue As String) As String
        Dim res As New Text.StringBuilder

        Dim i As Integer

        Dim len = Math.Min(TextBox1.Text.Length - 1, 11)
        For i = 0 To len
            If TextBox1.SelectionStart <= i And i < TextBox1.SelectionStart + TextBox1.SelectionLength Then
                res.Append(Mid(ptnValue, i + 1, 1))
            Else
                res.Append(Mid(TextBox1.Text, i + 1, 1))
            End If
        Next

        ' After the loop i is one past the last index read, e.g. 12 for a full text, so a
        ' 12-character ptnValue adds nothing.
        If i <= ptnValue.Length Then
            While i < ptnValue.Length
                res.Append(Mid(ptnValue, i + 1, 1))
                i += 1
            End While
        End If

        Return res.ToString()
    End Function

    ''' <summary>
    ''' Checks and corrects a 12-character candidate after one field was edited; caretPos names that
    ''' field (0–2 era, 3–5 year, 6–8 month, 9–11 day). False rejects an invalid value in that
    ''' field. True means ansDateStr, which starts as the input, is the text to show. Only a
    ''' complete date with a known era reaches the final checks.
    ''' </summary>
    Friend Shared Function parseDate(caretPos As Integer, inDateStr As String, ByRef ansDateStr As String) As Boolean

        Dim iMonth As Integer
        Dim iDay As Integer
        Dim iYear As Integer

        Dim isEra As Boolean = False
        Dim isYear As Boolean = False
        Dim isMonth As Boolean = False
        Dim isDay As Boolean = False
        Dim strEra As String

        ansDateStr = inDateStr

        If (0 <= caretPos And caretPos <= 2) Then
            isEra = True
        ElseIf (3 <= caretPos And caretPos <= 5) Then
            isYear = True
        ElseIf (6 <= caretPos And caretPos <= 8) Then
            isMonth = True
        ElseIf (9 <= caretPos And caretPos <= 11) Then
            isDay = True
        End If

        ' The era is the first two characters with both full-width and half-width spaces trimmed.
        strEra = Mid(inDateStr, 1, 2).Trim("　"c, " "c)

        ' eras is read with its Keys compared to era first dates and its Values as era names.
        Dim eras = fc.d日付関係.GetJapanaseEras()
        If Not eras.ContainsValue(strEra) Then
            '元号入力時は元号が有効である必要がある
            If (isEra) Then
                Return False
            End If
        End If

        '年（4～5文字目）
        If Not fc.s文字関係.Is全部数字(Mid(inDateStr, 4, 2)) Then
            iYear = -1
            If isYear Then
                Return False
            End If
        Else
            iYear = fc.ToInt(Mid(inDateStr, 4, 2), False)

            '元号の最終年月日を取得
            If Not strEra = "" Then
                Dim eraLastDate = fc.d日付関係.GetJapaneseEraLastDate(strEra)
                ' Choosing an era whose final year is below the entered year snaps the whole date
                ' to that era's last day. Example: if the last date is in year 7 and 12 is
                ' entered, the text becomes that date as "g yy年MM月dd日", whose era, space and year
                ' fit the layout. Typing such a year directly is rejected instead.
                If isEra Then
                    If eraLastDate.HasValue Then
                        Dim eraLastYear As Integer = Integer.Parse(eraLastDate.Value.ToString("yy", d日付関係_DATA.JapanseCalendarCultureInfo))
                        If iYear > eraLastYear Then
                            ansDateStr = eraLastDate.Value.ToString("g yy", d日付関係_DATA.JapanseCalendarCultureInfo) & eraLastDate.Value.ToString("'年'MM'月'dd'日'", d日付関係_DATA.JapanseCalendarCultureInfo)
                            Return True
                        End If
                    End If
                ElseIf isYear Then
                    If eraLastDate.HasValue Then
                        Dim eraLastYear As Integer = Integer.Parse(eraLastDate.Value.ToString("yy", d日付関係_DATA.JapanseCalendarCultureInfo))
                        If iYear > eraLastYear Then
                            Return False
                        End If
                    End If
                End If
            End If
        End If

        '月（7～8文字目）
        If Not fc.s文字関係.Is全部数字(Mid(inDateStr, 7, 2)) Then
            iMonth = -1
            If isMonth Then
                Return False
            End If
        Else
            iMonth = fc.ToInt(Mid(inDateStr, 7, 2), False)
            ' Months outside 1–12 and days outside 1–31 count as missing (-1), unless that field
            ' was just edited, in which case the input is rejected.
            If Not (1 <= iMonth And iMonth <= 12) Then
                iMonth = -1
                If isMonth Then
                    Return False
                End If
            End If
        End If

        '日（10～11文字目）
        If Not fc.s文字関係.Is全部数字(Mid(inDateStr, 10, 2)) Then
            iDay = -1
            If isDay Then
                Return False
            End If
        Else
            iDay = fc.ToInt(Mid(inDateStr, 10, 2), False)
            If Not (1 <= iDay And iDay <= 31) Then
                iDay = -1
                If isDay Then
                    Return False
                End If
            End If
        End If


        If isDay Then
            If iMonth < 0 Then
                Return True
            End If
            If 0 < iMonth Then
                ' When the day is edited, days above 30 in April, June, September and November
                ' become 30, and above 29 in February become 29. This text is kept only by the
                ' early returns below; a complete date with an era is re-read from the input at
                ' the final check.
                If 4 = iMonth Or 6 = iMonth Or 9 = iMonth Or 11 = iMonth Then
                    If iDay > 30 Then
                        ansDateStr = Mid(strEra & "　　", 1, 2) & " " & Strings.Right("  " & Format(Math.Max(0, iYear), "##"), 2) & "年" & Format(iMonth, "00") & "月30日"
                    End If
                ElseIf 2 = iMonth Then
                    If iDay > 29 Then
                        ansDateStr = Mid(strEra & "　　", 1, 2) & " " & Strings.Right("  " & Format(Math.Max(0, iYear), "##"), 2) & "年" & Format(iMonth, "00") & "月29日"
                    End If
                End If
                If strEra = "" Or 0 > iYear Then
                    Return True
                End If
            End If
        End If

        If isMonth Then
            If iMonth < 1 Then
                Return False
            Else
                If strEra = "" Or iYear < 1 Or iDay < 1 Then
                    Return True
                End If
            End If
        End If

        If isYear Then
            If iYear < 1 Then
                Return False
            Else
                If strEra = "" Then
                    Return True
                End If
            End If
        End If

        ' Once the edited field itself is acceptable, a date with an era but some other field
        ' still missing is accepted as typed.
        If Not (strEra = "") And (iYear < 1 Or iMonth < 1 Or iDay < 1) Then
            Return True
        End If

        '最終確認チェック
        ansDateStr = inDateStr
        ' A complete valid date is returned unchanged.
        If fc.d日付関係.__Is和暦日付_MyDate内部用(ansDateStr) Then
            '入力値が妥当なら何もしない
            Return True
        End If

        If eras.ContainsValue(strEra) Then
            Dim eraFirstDate As Nullable(Of Date)
            ' Dates are compared as zero-padded "yyMMdd" strings, so string order matches date
            ' order within one era. Example: year 1, month 4, day 30 gives "010430", which sorts
            ' before an era start of "010501".
            Dim enteredDate As String = String.Format("{0:00}{1:00}{2:00}", iYear, iMonth, iDay)

            eraFirstDate = fc.d日付関係.GetJapaneseEraFirstDate(strEra)
            If enteredDate < eraFirstDate.Value.ToString("yyMMdd", d日付関係_DATA.JapanseCalendarCultureInfo) Then
                ' A date before the era's first day moves to the entry listed just before this era
                ' in eras, keeping month and day and taking that era's final year. If there is no
                ' such entry, the date snaps to this era's first day.
                Dim oldEraNengo = eras.Reverse().SkipWhile(Function(e) Not (e.Key = eraFirstDate.Value)).Select(Function(e) e.Value).Skip(1).FirstOrDefault()
                If Not oldEraNengo Is Nothing Then
                    Dim y As String = fc.d日付関係.GetJapaneseEraLastDate(oldEraNengo).Value.ToString("yy", d日付関係_DATA.JapanseCalendarCultureInfo)
                    ansDateStr = String.Format("{0} {1}年{2:00}月{3:00}日", oldEraNengo, y, iMonth, iDay)
                Else
                    ansDateStr = eraFirstDate.Value.ToString("g yy", d日付関係_DATA.JapanseCalendarCultureInfo) & eraFirstDate.Value.ToString("'年'MM'月'dd'日'", d日付関係_DATA.JapanseCalendarCultureInfo)
                End If
                Return True
            End If

            Dim eraFinalDate As Nullable(Of Date) = fc.d日付関係.GetJapaneseEraLastDate(strEra)
            If eraFinalDate.HasValue() Then
                If enteredDate > eraFinalDate.Value.ToString("yyMMdd", d日付関係_DATA.JapanseCalendarCultureInfo) Then
                    Dim nextEraNengo = eras.SkipWhile(Function(e) Not (e.Key = eraFirstDate.Value)).Select(Function(e) e.Value).Skip(1).FirstOrDefault()
                    If Not nextEraNengo Is Nothing Then
                        ' A date after the era's last day moves to the entry listed after it in
                        ' eras. The new year is the entered year minus GetJapaneseEraYearAsNumber
                        ' of the last date, plus one. Example: 33 − 31 + 1 = 3.
                        Dim y = CType(enteredDate.Substring(0, 2), Integer) - fc.d日付関係.GetJapaneseEraYearAsNumber(eraFinalDate.Value) + 1
                        ansDateStr = String.Format("{0} {1:00}年{2:00}月{3:00}日", nextEraNengo, y, iMonth, iDay)
                        Return True
                    End If
                End If
            End If
        End If

        ' Any other complete but invalid date keeps its era, year and month with the day set to
        ' 28. Example: a February 29 that the check above refused becomes February 28.
        ansDateStr = Mid(strEra & "　　", 1, 2) & " " & Format(Math.Max(0, iYear), "00") & "年" & Format(iMonth, "00") & "月28日"

        Return True
    End Function

#End Region

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        ' Acts only when a keystroke left a pending value. The text is cut to 12 characters and
        ' the caret placed with nothing selected.
        If "" <> ValAfterKeyDown Then
            TextBox1.Text = Mid(ValAfterKeyDown, 1, 12)
            TextBox1.SelectionStart = PosAfterKeyDown
            TextBox1.SelectionLength = 0

            ' _MyTextChanged fires only for a valid date with no blank digit before 年, 月 or 日. The
            ' template counts as valid in _MyIsDate but contains such blanks, so clearing fields
            ' does not raise it.
            If Not _MyIsDate(Me.TextBox1.Text) Then
            ElseIf 0 < InStr(TextBox1.Text, " 年") OrElse 0 < InStr(TextBox1.Text, " 月") Then
            ElseIf 0 < InStr(TextBox1.Text, " 日") Then
            Else
                RaiseEvent _MyTextChanged(Me, New EventArgs)
            End If
        End If

    End Sub

    Private Sub MyCalendarClick(sender As MyCalendar, selectDate As Date)
        'カレンダー選択で日付変更（入力時もこっちを通る）
        Me.ValAfterKeyDown = ""
        ' Going through _My日付 means _MyTextChanged fires only when the picked date changes the
        ' text.
        Me._My日付 = selectDate
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim initial As Date
        Dim selectDate As Date

        selectDate = Nothing

        ' The popup opens on fc.d日付関係.当日(False) unless the text holds a valid non-null date. In
        ' that case the date is both the opening and the preselected one; otherwise selectDate
        ' stays Nothing.
        initial = fc.d日付関係.当日(False)

        If _MyIsDate(Me.TextBox1.Text) AndAlso Not mAdo.isNullDate(_MyCDate(Me.TextBox1.Text)) Then
            initial = DateJp.CDate(Me.TextBox1.Text)
            selectDate = initial
        End If

        Dim is始めから日付を選択する = True

        '日付選択イベントを起こさせる
        RaiseEvent _MyCalendarButtonClick(selectDate, initial, is始めから日付を選択する)

        ' Built after the event so handler changes to initial and is始めから日付を選択する take effect.
        Dim w = New MyDateForCalendar(initial, is始めから日付を選択する)

        'タグをカレンダーに引き継ぐ
        w.Tag = Me.Tag

        ' A date picked in the popup comes back through MyCalendarClick and the _My日付 setter.
        AddHandler w._MyCalendarClick, AddressOf Me.MyCalendarClick
        If (Me._MyIsカレンダー_翌月翌年_前月前年ボタン非表示) Then
            w.MyCalendar1._MyIs月固定 = True
        End If

        ' The popup's corner starts just below the button in screen coordinates, then moves left
        ' or up so its right and bottom edges stay inside Run.メインフレームForm. Example: frame right
        ' edge at 1000, popup width 300, button at X 800 gives Left 700.
        Dim p As Point = New Point(PictureBox1.Left, PictureBox1.Top)
        p = Me.PointToScreen(p)

        'メインフレームの位置からカレンダーの起動位置を決める
        w.Left = Math.Min(Run.メインフレームForm.Left + Run.メインフレームForm.Width - w.Width, p.X)
        w.Top = Math.Min(Run.メインフレームForm.Top + Run.メインフレームForm.Height - w.Height, p.Y + PictureBox1.Height)
        w.Show()

    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        mIsDateBtnPushDown = True
        ' Invalidate forces a repaint so paintDateBtn shows the new state.
        CType(sender, PictureBox).Invalidate()
    End Sub

    Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter

        mIsDateBtnFocus = True
        CType(sender, PictureBox).Invalidate()
    End Sub

    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        ' Leaving clears both press and hover, returning the button to its normal look.
        mIsDateBtnPushDown = False
        mIsDateBtnFocus = False
        CType(sender, PictureBox).Invalidate()
    End Sub

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        mIsDateBtnPushDown = False
        CType(sender, PictureBox).Invalidate()
    End Sub

    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        paintDateBtn(e.Graphics)
    End Sub

    Private Sub paintDateBtn(g As Graphics)
        Dim rect As Rectangle

        rect.X = 0
        rect.Y = 0
        ' One pixel is taken off each size so the drawn button fits inside the PictureBox.
        rect.Width = PictureBox1.Width - 1
        rect.Height = PictureBox1.Height - 1

        ' Pressed wins over hover. The inactive look is used only when neither applies and the
        ' button is disabled.
        If mIsDateBtnPushDown Then
            ControlPaint.DrawComboButton(g, rect, ButtonState.Pushed)
        ElseIf mIsDateBtnFocus Then
            ControlPaint.DrawComboButton(g, rect, ButtonState.Flat)
        Else
            If Not PictureBox1.Enabled Then
                ControlPaint.DrawComboButton(g, rect, ButtonState.Inactive)
            Else
                ControlPaint.DrawComboButton(g, rect, ButtonState.Normal)
            End If
        End If

    End Sub

    Private Sub MyDate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TextBox1.BackColor = Me.BackColor
    End Sub

#Region "日付判定"
    Private Function _MyIsDate(dateStr As String) As Boolean
        ' Blank text and the template are valid and stand for no date.
        If Trim(Me.initialValue) = Trim(dateStr) OrElse "" = Trim(dateStr) Then
            Return True
        End If

        ' When 年 appears after the first two characters, the two characters before it are read as
        ' the year, after DateJp.元To01 turns 元 into 01. A year of zero is rejected, e.g. "00年".
        If 2 < InStr(dateStr, "年") Then
            Dim tmp As String = DateJp.元To01(dateStr)
            If 0 = fc.ToInt(Mid(tmp, InStr(tmp, "年") - 2, 2), False) Then
                Return False
            End If
        End If

        ' Text ending in 日 needs a numeral just before 日, or a space just before 日 preceded by a
        ' numeral. Otherwise it is rejected before DateJpModule.IsDate gives the final answer.
        If "日" = Mid(dateStr, Len(dateStr)) Then
            If (fc.s文字関係.Is数値(Mid(dateStr, Len(dateStr) - 1, 1), True, True) OrElse " " = Mid(dateStr, Len(dateStr) - 1, 1) AndAlso fc.s文字関係.Is数値(Mid(dateStr, Len(dateStr) - 2, 1), True, True)) Then
            Else
                Return False
            End If
        End If

        Return DateJpModule.IsDate(dateStr)

    End Function
    Private Function _MyCDate(dateStr As String) As Date
        ' Mirrors _MyIsDate: blank or template text converts to Nothing (Date.MinValue).
        If Trim(Me.initialValue) = Trim(dateStr) OrElse "" = Trim(dateStr) Then
            Return Nothing
        Else
            Return DateJp.CDate(dateStr)
        End If
    End Function

#End Region


End Class
