' A date-entry control for a Japanese-era date kept in a fixed twelve-character mask of era, year,
' month and day slots, with a drop-down button that opens a popup calendar. Typing works in two
' steps: TextBox1_KeyDown computes the whole resulting text into ValAfterKeyDown and the caret
' target into PosAfterKeyDown, and leaves the key unsuppressed so its own edit changes the text.
' TextBox1_TextChanged then replaces that text with the stored value. The _My日付 setter, the
' calendar callback and the Leave handler clear ValAfterKeyDown before they change the text, so a
' pending keystroke result is not written back over their text. _MyTextChanged is raised when
' every field is filled or when the date is set to a different value.
Imports FCLib

Public Class MyDate年月指定

    ''' <summary>
    ''' Raised from TextBox1_TextChanged once no field ends in a blank before its label, and from
    ''' the _My日付 setter when the value differs from what is shown.
    ''' </summary>
    Public Event _MyTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Raised before the popup calendar is built. Its ByRef arguments let a handler change the date
    ''' the calendar opens on and whether a day starts selected.
    ''' </summary>
    Public Event _MyCalendarButtonClick(ByVal 入力日付 As Date, ByRef 初期表示日付 As Date, ByRef is始めから日付を選択する As Boolean)

    Private mPopupCalendar As Form

    Private mDateBtnDisp As Boolean = True
    ''' <summary>
    ''' Sets only the button's visibility. _MyIsReadOnly also writes PictureBox1.Visible, so
    ''' whichever of the two setters runs last decides it.
    ''' </summary>
    Public Property _MyIsボタン表示() As Boolean
        Get
            Return mDateBtnDisp
        End Get
        Set(ByVal value As Boolean)
            mDateBtnDisp = value
            PictureBox1.Visible = value
        End Set
    End Property

    Private mIsReadOnly As Boolean = False
    Public Property _MyIsReadOnly() As Boolean
        Get
            Return mIsReadOnly
        End Get
        Set(ByVal value As Boolean)
            mIsReadOnly = value
            TextBox1.ReadOnly = value
            ' Read-only hides the calendar button, and leaving read-only shows it again regardless
            ' of _MyIsボタン表示.
            PictureBox1.Visible = Not value
        End Set
    End Property

    ''' <summary>
    ''' Empty mask of twelve characters. Indices 0-1 are the era, 2 a space, 3-4 the year, 5 年, 6-7
    ''' the month, 8 月, 9-10 the day and 11 日. All the index arithmetic and patterns in KeyDown rely
    ''' on this layout.
    ''' </summary>
    Private initialValue As String = "　　   年  月  日"
    ''' <summary>
    ''' The mask and blank text pass _MyIsDate, but _MyCDate turns them into the default Date. So an
    ''' empty box and unreadable text both read back as the default Date.
    ''' </summary>
    Public Property _My日付() As Date
        Get
            If _MyIsDate(TextBox1.Text) Then
                Return _MyCDate(TextBox1.Text)
            Else
                Return CDate(Nothing)
            End If
        End Get
        Set(value As Date)
            ' The event is skipped when a null value meets a box showing only the mask, or when
            ' the era string for value equals the current text. Any other assignment raises
            ' _MyTextChanged after the redisplay.
            Dim textChangedExec As Boolean = False
            '2017/1/25 年月日が同値でも再描画を行っていた為修正
            '2017/8/7 イベント発生条件が現在の値と異なる場合としていたので、1/25の修正を考慮し変更する
            '2017/8/9 もっと詳細な比較があったので、条件を差し替え
            If FCLib.mAdo.isNullDate(value) AndAlso Trim(initialValue) = Trim(TextBox1.Text) Then
            ElseIf FCLib.fc.d日付関係.和暦YMD(value) = TextBox1.Text Then
            Else
                textChangedExec = True
            End If
            ' Cleared first so that the TextChanged caused by showDate does not overwrite the new
            ' text with a keystroke result still pending.
            ValAfterKeyDown = ""
            showDate(value)
            If textChangedExec Then RaiseEvent _MyTextChanged(Me, New EventArgs)
        End Set
    End Property

    Private mIsカレンダー_翌月翌年_前月前年ボタン非表示 As Boolean = False
    Public Property _MyIsカレンダー_翌月翌年_前月前年ボタン非表示() As Boolean
        Get
            Return mIsカレンダー_翌月翌年_前月前年ボタン非表示
        End Get
        Set(ByVal value As Boolean)
            mIsカレンダー_翌月翌年_前月前年ボタン非表示 = value
        End Set
    End Property

    Private mDefaultDate As Date = Date.Today
    ''' <summary>
    ''' Once a non-null default is held, assigning a null date leaves it unchanged. Otherwise a null
    ''' value is replaced by fc.d日付関係.当日 before being stored.
    ''' </summary>
    Public Property _Myデフォルト年月() As Date
        Get
            Return mDefaultDate
        End Get
        Set(ByVal value As Date)
            '日付がNullでなければNullにできない
            If Not mAdo.isNullDate(mDefaultDate) And mAdo.isNullDate(value) Then
                value = value
            Else
                If mAdo.isNullDate(value) Then value = fc.d日付関係.当日

                mDefaultDate = value
            End If
        End Set
    End Property


    Public Sub New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        TextBox1.Text = initialValue
        PictureBox1.Visible = mDateBtnDisp
    End Sub

    ''' <summary>
    ''' Shows a null date as the mask. Any other date is shown as its era string with a half-width
    ''' space inserted after the first two characters.
    ''' </summary>
    Private Sub showDate(ByVal value As Date)
        '20110323 ADD ...
        '表示日付のColorも変更
        TextBox1.BackColor = Me.BackColor
        If mAdo.isNullDate(value) Then
            ValAfterKeyDown = ""
            TextBox1.Text = initialValue
        Else
            '元来なら和暦はフルでセットされている
            Dim mVal As String = fc.d日付関係.和暦YMD(value)
            TextBox1.Text = Mid(mVal, 1, 2) + " " + Mid(mVal, 3)
        End If
    End Sub

    ''' <summary>
    ''' Set on focus and consumed by the next mouse press in the box, so only the first click after
    ''' focusing selects the whole text.
    ''' </summary>
    Private mIsGotFocus As Boolean = False
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        mIsGotFocus = True
    End Sub
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        If FCLib.d日付関係_DATA.JapaneseEraGannenEnabled Then
            'enterした時に、「元」が出てたら「01」にする、カーソルも調整
            Dim n = TextBox1.Text.IndexOf("元"c)
            ' Shows the gannen year as the digits 01 while editing, so the year can be typed over
            ' digit by digit.
            If n >= 0 Then
                Dim s = TextBox1.SelectionStart
                TextBox1.Text = TextBox1.Text.Replace("元", "01")
                ' Replacing one character with two shifts everything after it right by one. A
                ' caret that was past 元 is therefore moved one further to stay on the same
                ' character.
                If s > n Then
                    TextBox1.SelectionStart = s + 1
                End If
            End If
        End If
    End Sub
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        If FCLib.d日付関係_DATA.JapaneseEraGannenEnabled Then
            'LeaveでValAfterKeyDownがセットされると値が上書きされてしまう為クリアする
            'leaveした時に、「01年」、「00 01年」が出てたら「元年」にする
            Dim m = System.Text.RegularExpressions.Regex.Match(TextBox1.Text, "[\s0]1年")
            ' The pattern matches a year of 01 or of a blank followed by 1, such as "01年" or "
            ' 1年". The match becomes 元年, leaving the text one character shorter.
            If m.Success Then
                ValAfterKeyDown = ""
                TextBox1.Text = TextBox1.Text.Replace(m.Value, "元年")
            End If
        End If
    End Sub

    Private Sub TextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown
        With TextBox1
            If mIsGotFocus Then
                Debug.Print("MyDate TextBox GotFocus!!!!!!")
                .SelectionStart = 0 '20110706
                .SelectionLength = .Text.Length
                mIsGotFocus = False
            End If
        End With
    End Sub

    Private PosAfterKeyDown As Integer
    Private ValAfterKeyDown As String
    ''' <summary>
    ''' Handles one key against the mask layout. It points the selection at the slot the key
    ''' affects, stores the full resulting text and caret position, and lets the key's own edit
    ''' trigger TextChanged, which applies them. Keys it rejects are suppressed and leave the text
    ''' as it was.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Dim pos As Integer = TextBox1.SelectionStart
        Dim nengo As String
        Dim nSelectedLen As Integer = TextBox1.SelectionLength
        Dim nSelectedStr As String = TextBox1.SelectedText
        Dim keyNumber As Integer = e.KeyCode
        Dim error_msg As String = ""
        Dim eraKeyNumber As Integer
        ' NumPad0-NumPad9 are key codes 96-105, so subtracting 48 maps them onto D0-D9 (48-57) and
        ' both digit rows take the same path.
        If (Keys.NumPad0 <= keyNumber And keyNumber <= Keys.NumPad9) Then
            keyNumber -= 48
        ElseIf MyDate.TryGetEraByAlphabetKey(CType(keyNumber, Keys), eraKeyNumber) Then
            '1文字目以外の場合は入力を抑止する
            If pos > 1 Then
                ' Era letter keys are accepted only while the caret is in the era slots, at
                ' position 0 or 1.
                e.SuppressKeyPress = True
                Exit Sub
            Else
                ' From here on the key is handled as whatever key number ConvertEraToNumberKey
                ' gives.
                keyNumber = MyDate.ConvertEraToNumberKey(eraKeyNumber)
            End If
        End If
        'エラー抑止のため移行。
        PosAfterKeyDown = pos
        ' Reset for every key, so a key that reaches no branch below leaves TextChanged with
        ' nothing to apply. Below, 8 is Backspace, 46 is Delete and 48-57 are the digits.
        ValAfterKeyDown = ""
        '*
        '* BackSpace
        '*
        If (keyNumber = 8) Then
            '選択文字がある場合
            If (nSelectedLen <> 0) Then
                ' Backspace over a selection first nudges the start: from 1 back to 0 with the
                ' length grown by one, from 2 forward to the first year digit, and from 6, 9 or 12
                ' back one. The selected slots are then reset to the mask characters.
                Select Case pos
                    Case 1
                        pos = 0
                        TextBox1.SelectionStart = pos
                        TextBox1.SelectionLength = nSelectedLen + 1
                    Case 2
                        pos = 3
                        TextBox1.SelectionStart = pos
                    Case 6, 9, 12
                        pos -= 1
                        TextBox1.SelectionStart = pos
                End Select
                PosAfterKeyDown = pos
                ' replaceSelectedValue reads the current SelectionStart and SelectionLength, so it
                ' must run after the selection has been adjusted.
                ValAfterKeyDown = replaceSelectedValue(initialValue)
                Exit Sub
            End If
            '選択文字がない場合
            '先頭にカーソルがある場合
            If (pos = 0) Then
                ' Nothing precedes the caret, so the key is dropped.
                e.SuppressKeyPress = True
                Exit Sub
            Else
                '先頭にカーソルがない場合
                Select Case pos
                    '年部分
                    Case 1 To 3
                        '改行が起きないように選択してストリングを入れる。
                        TextBox1.SelectionStart = 0

                        ' A caret at 1-3 clears the era and its trailing space, selecting no more
                        ' characters than the text has.
                        TextBox1.SelectionLength = Math.Min(TextBox1.Text.Length, 3) '20110706
                        PosAfterKeyDown = 0
                        ValAfterKeyDown = replaceSelectedValue(initialValue)
                    ' A caret just after a digit (3, 4, 6, 7, 9 or 10 after the key) resets that
                    ' one digit to its mask character.
                    Case 4, 5, 7, 8, 10, 11
                        TextBox1.SelectionStart = pos - 1
                        TextBox1.SelectionLength = 1
                        PosAfterKeyDown = TextBox1.SelectionStart
                        '20110706 --------------------------
                        ValAfterKeyDown = replaceSelectedValue(initialValue)
                        '------------------------------------
                    Case Else
                        ' A caret just after a label or past the end skips the label and clears
                        ' the digit before it. For example, caret 6 clears index 4, the second
                        ' year digit.
                        TextBox1.SelectionStart = pos - 2
                        TextBox1.SelectionLength = 1
                        PosAfterKeyDown = TextBox1.SelectionStart
                        '20110706 --------------------------
                        ValAfterKeyDown = replaceSelectedValue(initialValue)
                        '------------------------------------
                End Select
            End If
            '*
            '* Delete
            '*
        ElseIf (keyNumber = 46) Then
            '選択文字がある場合
            If (nSelectedLen <> 0) Then
                ' Delete over a selection uses the same start adjustments as Backspace, except
                ' that a start of 1 does not grow the length.
                Select Case pos
                    Case 1
                        pos = 0
                        TextBox1.SelectionStart = pos
                    Case 2
                        pos = 3
                        TextBox1.SelectionStart = pos
                    Case 6, 9, 12
                        pos -= 1
                        TextBox1.SelectionStart = pos
                End Select
                PosAfterKeyDown = TextBox1.SelectionStart
                ValAfterKeyDown = replaceSelectedValue(initialValue)
                Exit Sub
            End If
            '選択文字がない場合
            '末尾にカーソルがある場合
            If (pos = 2) Then
                ' Caret 2 sits on the space after the era, which Delete does not clear, so the key
                ' is dropped.
                e.SuppressKeyPress = True
                Exit Sub
            Else
                '末尾にカーソルがない場合
                Select Case pos
                    '年部分。
                    Case Is <= 2
                        '改行が起きないように選択してストリングを入れる。
                        TextBox1.SelectionStart = 0
                        ' A caret at 0 or 1 clears the era and its trailing space.
                        TextBox1.SelectionLength = Math.Min(TextBox1.Text.Length, 3) '20110706
                        PosAfterKeyDown = 0
                        '20110706----------------------------------------------------------
                        ValAfterKeyDown = replaceSelectedValue(initialValue)
                        '------------------------------------------------------------------
                    Case 5, 8, 11
                        ' A caret on a label (5, 8 or 11) clears the digit just before it. For
                        ' example, 5 clears index 4.
                        TextBox1.SelectionStart = pos - 1
                        TextBox1.SelectionLength = 1
                        PosAfterKeyDown = TextBox1.SelectionStart
                        '20110706----------------------------------------------------------
                        ValAfterKeyDown = replaceSelectedValue(initialValue)
                        '------------------------------------------------------------------
                    Case Else
                        TextBox1.SelectionStart = pos
                        ' On the first digit of a field (3, 6 or 9), the second digit moves left
                        ' and its old slot becomes a space. For example, month 12 at caret 6
                        ' becomes "2 ". Any other position just resets the one character under the
                        ' caret.
                        If pos = 3 Or pos = 6 Or pos = 9 Then
                            TextBox1.SelectionLength = 2
                            PosAfterKeyDown = TextBox1.SelectionStart
                            '20110706----------------------------------------------------------
                            ValAfterKeyDown = replaceSelectedValue(Mid(initialValue, 1, pos) & Mid(TextBox1.Text, pos + 2, 1) & " " & Mid(initialValue, pos + 3))
                            '------------------------------------------------------------------
                        Else
                            TextBox1.SelectionLength = 1
                            PosAfterKeyDown = TextBox1.SelectionStart
                            '20110706----------------------------------------------------------
                            ValAfterKeyDown = replaceSelectedValue(initialValue)
                            '------------------------------------------------------------------
                        End If
                End Select
            End If

        ElseIf (48 <= keyNumber And keyNumber <= 57) Then

            '年部分（1番目）
            If (pos <= 1) Then

                ' A selection starting at 1 is widened to start at 0, so the whole era is
                ' replaced.
                If nSelectedLen > 0 Then
                    If pos = 1 Then
                        pos = 0
                        nSelectedLen += 1
                    End If
                End If
                ' An empty result from MyDate.setNengo means the key gives no era, and the key is
                ' dropped.
                nengo = MyDate.setNengo(keyNumber)
                If nengo <> "" Then
                    If nSelectedLen = 0 Then
                        TextBox1.SelectionStart = 0
                        TextBox1.SelectionLength = Math.Min(TextBox1.Text.Length, 2)
                    Else
                        TextBox1.SelectionStart = pos
                        ' The pattern lines up with the mask only when nengo is two characters
                        ' long. Selected slots past the era take mask characters from the pattern.
                        TextBox1.SelectionLength = Math.Max(nSelectedLen, 2)
                    End If
                    ' When MyDate.parseDate returns True, the string left in error_msg replaces
                    ' the computed text. The caret then goes to the first year digit at 3, and
                    ' every digit branch below follows the same check.
                    ValAfterKeyDown = replaceSelectedValue(nengo & "   年  月  日")
                    '20110519 --------------------
                    If MyDate.parseDate(pos, ValAfterKeyDown, error_msg) Then
                        '◇年ベースでは存在するが、月-日がおかしい場合。
                        '年を0クリアしない。その他の場合は0クリアして入れなおす。
                        ValAfterKeyDown = error_msg
                    End If
                    '------------------------------
                    PosAfterKeyDown = 3 '20110519
                Else
                    e.SuppressKeyPress = True
                End If

                '年部分（2番目）
            ElseIf (pos <= 3) Then    '１桁目に入る
                ' A caret at 2-3 writes the digit to index 3, blanks index 4 and moves the caret
                ' to 4.
                TextBox1.SelectionStart = 3
                TextBox1.SelectionLength = 2
                ' Substring(keyNumber - 48, 1) turns the key code back into its digit character.
                ValAfterKeyDown = replaceSelectedValue("　　 " & "0123456789".Substring(keyNumber - 48, 1) & " 年  月  日")
                '◇年ベースでは存在するが、月-日がおかしい場合。
                '年を0クリアしない。その他の場合は0クリアして入れなおす。
                If MyDate.parseDate(pos, ValAfterKeyDown, error_msg) Then
                    ValAfterKeyDown = error_msg
                End If
                PosAfterKeyDown = 4
            ElseIf (pos <= 4) Then    '2桁目に入る
                ' The second year digit goes to index 4, and the caret then skips 年 to the first
                ' month digit at 6.
                TextBox1.SelectionStart = 4
                TextBox1.SelectionLength = 1
                ValAfterKeyDown = replaceSelectedValue("　　  " & "0123456789".Substring(keyNumber - 48, 1) & "年  月  日")
                '◇年ベースでは存在するが、月-日がおかしい場合。
                '年を0クリアしない。その他の場合は0クリアして入れなおす。
                If MyDate.parseDate(pos, ValAfterKeyDown, error_msg) Then
                    ValAfterKeyDown = error_msg
                End If
                PosAfterKeyDown = 6
            ElseIf (pos <= 6) Then    '3桁目に入る
                ' Key code 49 is the digit 1. A month starting with 0 or 1 keeps that as its first
                ' digit, and the caret waits at 7 for the second.
                If keyNumber <= 49 Then
                    TextBox1.SelectionStart = 6
                    TextBox1.SelectionLength = 2
                    ValAfterKeyDown = replaceSelectedValue("　　   年" & "0123456789".Substring(keyNumber - 48, 1) & " 月  日")
                    '◇年ベースでは存在するが、月-日がおかしい場合。
                    '年を0クリアしない。その他の場合は0クリアして入れなおす。
                    If MyDate.parseDate(pos, ValAfterKeyDown, error_msg) Then
                        ValAfterKeyDown = error_msg
                    End If
                    PosAfterKeyDown = 7
                Else
                    ' A first month digit of 2-9 is written as 0 plus the digit, so typing 5 gives
                    ' 05, and the caret jumps to the day at 9.
                    TextBox1.SelectionStart = 6
                    TextBox1.SelectionLength = 2
                    ValAfterKeyDown = replaceSelectedValue("　　   年0" & "0123456789".Substring(keyNumber - 48, 1) & "月  日")
                    '◇年ベースでは存在するが、月-日がおかしい場合。
                    '年を0クリアしない。その他の場合は0クリアして入れなおす。
                    If MyDate.parseDate(pos, ValAfterKeyDown, error_msg) Then
                        ValAfterKeyDown = error_msg
                    End If
                    PosAfterKeyDown = 9
                End If
            ElseIf (pos <= 7) Then    '5桁目に入る
                ' The second month digit goes to index 7, and the caret moves on to the day at 9.
                TextBox1.SelectionStart = 7
                TextBox1.SelectionLength = 1
                '
                ValAfterKeyDown = replaceSelectedValue("　　   年 " & "0123456789".Substring(keyNumber - 48, 1) & "月  日")
                '◇年ベースでは存在するが、月-日がおかしい場合。
                '年を0クリアしない。その他の場合は0クリアして入れなおす。
                If MyDate.parseDate(pos, ValAfterKeyDown, error_msg) Then
                    ValAfterKeyDown = error_msg
                End If


                PosAfterKeyDown = 9 '20110519
            ElseIf (pos <= 9) Then    '6桁目に入る
                ' Key code 51 is the digit 3. A day starting with 0-3 waits for a second digit at
                ' 10, while 4-9 becomes 0 plus the digit and the caret goes to the end at 12.
                If keyNumber <= 51 Then


                    TextBox1.SelectionStart = 9
                    TextBox1.SelectionLength = 2
                    ValAfterKeyDown = replaceSelectedValue("　　   年  月" & "0123456789".Substring(keyNumber - 48, 1) & " 日")
                    '◇年ベースでは存在するが、月-日がおかしい場合。
                    '年を0クリアしない。その他の場合は0クリアして入れなおす。
                    If MyDate.parseDate(pos, ValAfterKeyDown, error_msg) Then
                        ValAfterKeyDown = error_msg
                    End If


                    PosAfterKeyDown = 10
                Else


                    TextBox1.SelectionStart = 9
                    TextBox1.SelectionLength = 2
                    ValAfterKeyDown = replaceSelectedValue("　　   年  月0" & "0123456789".Substring(keyNumber - 48, 1) & "日")
                    '◇年ベースでは存在するが、月-日がおかしい場合。
                    '年を0クリアしない。その他の場合は0クリアして入れなおす。
                    If MyDate.parseDate(pos, ValAfterKeyDown, error_msg) Then
                        ValAfterKeyDown = error_msg
                    End If


                    PosAfterKeyDown = 12
                End If


            ElseIf (pos <= 10) Then    '8桁目に入る
                ' The second day digit goes to index 10, and the caret moves to the end. A digit
                ' typed with the caret at 11 or beyond matches no branch and gets no computed
                ' value.
                TextBox1.SelectionStart = 10
                TextBox1.SelectionLength = 1
                '
                ValAfterKeyDown = replaceSelectedValue("　　   年  月 " & "0123456789".Substring(keyNumber - 48, 1) & "日")
                '◇年ベースでは存在するが、月-日がおかしい場合。
                '年を0クリアしない。その他の場合は0クリアして入れなおす。
                If MyDate.parseDate(pos, ValAfterKeyDown, error_msg) Then
                    ValAfterKeyDown = error_msg
                End If
                PosAfterKeyDown = 12
            End If

            '言語処理のため       
        Else
            'エラー抑止のため移行。
            If e.KeyCode = Keys.ControlKey Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Then
            ElseIf e.KeyCode = Keys.A And e.Control Then
                ' Ctrl+A selects everything, the navigation keys tested above pass through
                ' unchanged, and every other key is suppressed.
                TextBox1.SelectionStart = 0
                TextBox1.SelectionLength = TextBox1.Text.Length
            Else
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the text that results from replacing the selected slots with the matching characters
    ''' of ptnValue. Characters outside the selection are kept from the current text.
    ''' </summary>
    Private Function replaceSelectedValue(ByVal ptnValue As String) As String
        Dim str As New System.Text.StringBuilder
        ' The loop covers at most 12 characters, and afterwards n equals the count it walked. A
        ' shorter text is padded from ptnValue: a 10-character text gets ptnValue's indices 10 and
        ' 11, and an empty text gets ptnValue whole.
        Dim n As Integer
        '例）selectedStartかつ削除キーを押された場合にptnValueを取得する
        For n = 0 To Math.Min(TextBox1.Text.Length - 1, 11)
            If TextBox1.SelectionStart <= n And n < TextBox1.SelectionStart + TextBox1.SelectionLength Then
                str.Append(Mid(ptnValue, n + 1, 1))
            Else
                str.Append(Mid(TextBox1.Text, n + 1, 1))
            End If
        Next
        '20170908 テキストが中途半端な場合は残りをptnValueで補う
        If n <= ptnValue.Length Then
            For n = n To ptnValue.Length - 1
                str.Append(Mid(ptnValue, n + 1, 1))
            Next
        End If
        Return str.ToString
    End Function

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Applies the value KeyDown prepared: only its first 12 characters are kept, and the caret
        ' goes to PosAfterKeyDown with nothing selected. With no pending value, the text change is
        ' left alone.
        If ValAfterKeyDown <> "" Then
            TextBox1.Text = Mid(ValAfterKeyDown, 1, 12)
            TextBox1.SelectionStart = PosAfterKeyDown
            TextBox1.SelectionLength = 0
            '日付ならば評価する。
            If _MyIsDate(TextBox1.Text) Then
                'この時点で年のみ、月まで、日まで入力された状態になる
                '年のみの場合でも日付として評価される
                If InStr(TextBox1.Text, " 年") > 0 Then
                ElseIf InStr(TextBox1.Text, " 月") > 0 Then
                ElseIf InStr(TextBox1.Text, " 日") > 0 Then
                Else
                    ' _MyIsDate accepts partial text, including the bare mask. So the event is
                    ' raised only when no field ends in a space before its label; a one-digit day
                    ' such as "5 日" stays silent.
                    RaiseEvent _MyTextChanged(Me, New EventArgs)
                End If
            Else
            End If
        Else
        End If
    End Sub


    ''' <summary>
    ''' Callback from the popup calendar. Assigning _My日付 redraws the box and raises _MyTextChanged
    ''' when the date differs.
    ''' </summary>
    Private Sub MyCalendarClick(ByVal sender As MyCalendar, ByVal selectDate As Date)
        ValAfterKeyDown = "" '20110518 キー操作直後にカレンダーを押された場合を想定。
        _My日付 = selectDate
    End Sub

    ''' <summary>
    ''' Pressed and hover state of the calendar button, set by the mouse handlers and read by
    ''' paintDateBtn.
    ''' </summary>
    Private mIsDateBtnPushDown As Boolean = False
    Private mIsDateBtnFocus As Boolean = False

    ''' <summary>
    ''' Chooses what the calendar opens on. A valid non-null date in the box is used and
    ''' preselected. Otherwise today is preselected, unless _Myデフォルト年月 falls in a different year and
    ''' month, in which case that date is shown with no day selected.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim 入力されている日付 As Date = CDate(Nothing)
        Dim 初期表示する日付 As Date = fc.d日付関係.当日
        Dim is始めから日付を選択する As Boolean = True
        If _MyIsDate(TextBox1.Text) AndAlso Not mAdo.isNullDate(_MyCDate(TextBox1.Text)) Then
            初期表示する日付 = FCLib.DateJp.CDate(TextBox1.Text)
            入力されている日付 = 初期表示する日付
        Else
            If Not fc.d日付関係.西暦YM_Int(_Myデフォルト年月) = fc.d日付関係.西暦YM_Int(初期表示する日付) Then
                '現在表示されている日付と違う場合は初期表示日付の日を選択しない
                初期表示する日付 = _Myデフォルト年月
                is始めから日付を選択する = False
            End If
        End If
        ' Handlers may change 初期表示する日付 and is始めから日付を選択する through the ByRef arguments before the
        ' popup reads them.
        RaiseEvent _MyCalendarButtonClick(入力されている日付, 初期表示する日付, is始めから日付を選択する)
        With New MyDateForCalendar(初期表示する日付, is始めから日付を選択する)
            .Tag = Me.Tag
            ' The popup reports its choice through MyCalendarClick, which writes it back into this
            ' control.
            AddHandler ._MyCalendarClick, AddressOf Me.MyCalendarClick
            If _MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = True Then
                .MyCalendar1._MyIs月固定 = True
            End If
            Dim pos As New Point(PictureBox1.Left, PictureBox1.Top)
            pos = PointToScreen(pos)
            ' The popup opens below the button and is moved left or up only as far as needed to
            ' keep its right and bottom edges inside メインフレームForm. For example, a button at screen
            ' X 900 in a frame with Left 0 and Width 1000 puts a 200-wide popup at Left = Min(800,
            ' 900) = 800.
            .Left = Math.Min(メインフレームForm.Left + メインフレームForm.Width - .Width, pos.X)
            .Top = Math.Min(メインフレームForm.Top + メインフレームForm.Height - .Height, pos.Y + PictureBox1.Height)
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' The mouse handlers only update the pressed and hover flags and invalidate, leaving the
    ''' drawing to paintDateBtn.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        mIsDateBtnPushDown = True
        CType(sender, System.Windows.Forms.PictureBox).Invalidate()
    End Sub
    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        mIsDateBtnFocus = True
        CType(sender, System.Windows.Forms.PictureBox).Invalidate()
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        mIsDateBtnPushDown = False
        mIsDateBtnFocus = False
        CType(sender, System.Windows.Forms.PictureBox).Invalidate()
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        mIsDateBtnPushDown = False
        CType(sender, System.Windows.Forms.PictureBox).Invalidate()
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        paintDateBtn(e.Graphics)
    End Sub

    ''' <summary>
    ''' Draws a combo-box arrow button filling the picture box. Pressed takes priority over hover
    ''' (drawn flat), then disabled, then normal.
    ''' </summary>
    Private Sub paintDateBtn(ByVal g As Graphics)
        Dim r As Rectangle
        r.X = 0
        r.Y = 0
        r.Width = PictureBox1.Width - 1
        r.Height = PictureBox1.Height - 1
        If mIsDateBtnPushDown Then
            ControlPaint.DrawComboButton(g, r, ButtonState.Pushed)
        ElseIf mIsDateBtnFocus Then
            ControlPaint.DrawComboButton(g, r, ButtonState.Flat)
        Else
            If Not PictureBox1.Enabled Then
                ControlPaint.DrawComboButton(g, r, ButtonState.Inactive)
            Else
                ControlPaint.DrawComboButton(g, r, ButtonState.Normal)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches the box to the control's background, as showDate also does on each redisplay.
    ''' </summary>
    Private Sub MyDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '20110323 ADD ...
        '表示日付のColorも変更
        TextBox1.BackColor = Me.BackColor
        '...ここまで
    End Sub

#Region "日付処理"
    Private Function _MyIsDate(ByVal dateStr As String) As Boolean
        ' The bare mask and blank text count as valid, so an empty box is not treated as an error.
        If Trim(initialValue) = Trim(dateStr) Then Return True
        '文字列データの渡しに対応
        If "" = Trim(dateStr) Then
            Return True
        End If
        'カレンダーでは年2桁で日付が入る場合があるので
        'dm()での判定に失敗してしまいます。
        If InStr(dateStr, "年") > 2 Then
            Dim tmpstr As String = FCLib.DateJp.元To01(dateStr)
            ' After 元 is turned into 01, a year whose two characters before 年 read as 0 through
            ' fc.ToInt is rejected.
            If 0 = FCLib.fc.ToInt(Mid(tmpstr, InStr(tmpstr, "年") - 2, 2), False) Then
                Return False
            End If
        End If
        'IsDateでは平成の年に0が入っていると全部エラーになる。
        If "日" = Mid(dateStr, Len(dateStr)) Then
            Dim ncheck As Integer
            ' Text ending in 日 must have a digit just before 日, or a space with a digit before it;
            ' any other ending is rejected.
            If fc.s文字関係.Is数値(Mid(dateStr, Len(dateStr) - 1, 1)) Then
                ncheck = 2
            ElseIf " " = Mid(dateStr, Len(dateStr) - 1, 1) AndAlso fc.s文字関係.Is数値(Mid(dateStr, Len(dateStr) - 2, 1)) Then
                ncheck = 3
            End If
            Select Case ncheck
                Case 2, 3
                Case Else
                    Return False
            End Select
        End If
        ' Whatever passes the checks above is decided by IsDate.
        Return IsDate(dateStr)
    End Function

    ''' <summary>
    ''' Mirrors _MyIsDate: the mask and blank text become the default Date, and anything else goes
    ''' to FCLib.DateJp.CDate.
    ''' </summary>
    Private Function _MyCDate(ByVal dateStr As String) As Date
        If Trim(initialValue) = Trim(dateStr) Then
            Return CDate(Nothing)
        End If
        ''文字列データの渡しに対応
        If "" = Trim(dateStr) Then
            Return CDate(Nothing)
        End If

        Return FCLib.DateJp.CDate(dateStr)
    End Function

#End Region

End Class
