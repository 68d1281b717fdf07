' Provides a user control for editing a time of day in TextBox1 as a fixed five-character "HH:mm"
' mask, with spaces for blanks and the colon always third. KeyDown sends digits, Backspace and
' Delete through setTimeStr, which builds the next text and caret position from the caret's slot.
' It then passes that text through convertValidTimeStr, which reduces an out-of-range hour or
' minute; Up and Down step the field under the caret instead. The field tb must be assigned by
' Load before the key and focus handlers run. The Text property and LostFocus both check the value
' with DateJpModule.IsDate, and every TextBox1 change is raised again as _MyChange.
Imports FCLib

Public Class MyTime

    ''' <summary>
    ''' Set when TextBox1 gains focus and cleared by MouseEnter or the next MouseUp, so the click
    ''' that gives focus selects the whole text while later clicks place the caret normally.
    ''' </summary>
    Dim mIsFocus As Boolean
    Dim cPos As en.CaretPosition
    ''' <summary>
    ''' Alias of TextBox1 used by the handlers; it stays Nothing until Load runs.
    ''' </summary>
    Dim tb As TextBox

    Private Sub MyTime_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        tb = TextBox1

        ' The inner box takes the control's background only when that is Honeydew; any other
        ' background leaves the box white.
        If Color.Honeydew = Me.BackColor Then
            tb.BackColor = Me.BackColor
        Else
            tb.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' The getter reads back only a complete time: besides passing DateJpModule.IsDate, the second
    ''' and fifth characters must be non-blank, so a half-typed "1 :3 " always yields an empty
    ''' string. The setter shows the blank mask for a value IsDate rejects, and it uses TextBox1
    ''' directly, so it works before Load.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            If DateJpModule.IsDate(Me.TextBox1.Text) Then
                If Mid(TextBox1.Text, 2, 1) <> " " AndAlso Mid(TextBox1.Text, 5, 1) <> " " Then
                    Return Me.TextBox1.Text
                Else
                    Return ""
                End If
            Else
                Return ""

            End If
        End Get
        Set(ByVal Value As String)

            If DateJpModule.IsDate(Value) Then
                Me.TextBox1.Text = Format(DateJp.CDate(Value), "HH:mm")
            Else
                Me.TextBox1.Text = "  :  "
            End If

        End Set
    End Property

    ''' <summary>
    ''' Raising mIsFocus lets the MouseUp that follows a focusing click select everything again,
    ''' because the mouse press itself moves the caret.
    ''' </summary>
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles TextBox1.GotFocus
        ' GotFocusイベントで全選択

        Me.mIsFocus = True
        tb.SelectAll()

    End Sub

    ''' <summary>
    ''' Left and Right fall through to the TextBox untouched. Up and Down step the hour or minute.
    ''' Every other key is turned by setTimeStr into a whole new text, and the key press is then
    ''' suppressed so the TextBox never inserts the character itself.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        Dim nextCaretPos As Integer
        Dim tmpTimeStr As String
        Dim isCaretTop As Boolean = True
        Dim tmpCaretPos As Integer

        If e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left Then
        Else
            tmpCaretPos = tb.SelectionStart

            ' For Up and Down, caret positions 0 to 2 address the hour and 3 to 5 the minute.
            If tb.SelectionStart > 2 Then
                isCaretTop = False
            End If

            ' キーがカーソルキーか
            If e.KeyCode = Keys.Up Then

                If isCaretTop = True Then
                    Dim tmpPastHour As Integer
                    ' Blank digits read as 0 through Val, so Up on "  :  " gives "01:  "; 23 wraps
                    ' to 00, and "{0,2:00}" keeps two digits. Setting Text moves the caret to the
                    ' start, so the saved position is restored.
                    tmpPastHour = CInt(Val(Mid(tb.Text, 1, 2))) + 1
                    If tmpPastHour > 23 Then tmpPastHour = 0
                    tb.Text = String.Format("{0,2:00}", tmpPastHour) & Mid(tb.Text, 3)
                    tb.SelectionStart = tmpCaretPos
                    e.SuppressKeyPress = True
                Else
                    Dim tmpPastMinute As Integer
                    ' Mid from the fourth character takes the two minute digits; 59 wraps to 00.
                    tmpPastMinute = CInt(Val(Mid(tb.Text, 4))) + 1
                    If tmpPastMinute > 59 Then tmpPastMinute = 0
                    tb.Text = Mid(tb.Text, 1, 3) & String.Format("{0,2:00}", tmpPastMinute)
                    tb.SelectionStart = tmpCaretPos
                    e.SuppressKeyPress = True
                End If
            Else
                If e.KeyCode = Keys.Down Then

                    If isCaretTop = True Then
                        Dim tmpPastHour As Integer
                        ' Down mirrors Up: an hour of 00 wraps to 23, and in the minute branch 00
                        ' wraps to 59.
                        tmpPastHour = CInt(Val(Mid(tb.Text, 1, 2))) - 1
                        If tmpPastHour < 0 Then tmpPastHour = 23
                        tb.Text = String.Format("{0,2:00}", tmpPastHour) & Mid(tb.Text, 3)
                        tb.SelectionStart = tmpCaretPos
                        e.SuppressKeyPress = True
                    Else
                        Dim tmpPastMinute As Integer
                        tmpPastMinute = CInt(Val(Mid(tb.Text, 4))) - 1
                        If tmpPastMinute < 0 Then tmpPastMinute = 59
                        tb.Text = Mid(tb.Text, 1, 3) & String.Format("{0,2:00}", tmpPastMinute)
                        tb.SelectionStart = tmpCaretPos
                        e.SuppressKeyPress = True
                    End If
                Else

                    nextCaretPos = 0
                    ' SuppressKeyPress is passed ByRef, so VB copies setTimeStr's isCancelKey back
                    ' into the event; a cancelled key is simply swallowed and the text is left as
                    ' it was.
                    tmpTimeStr = setTimeStr(e.KeyCode, e.SuppressKeyPress, nextCaretPos)

                    ' KeyPressはイベント処理中だけとする
                    If e.SuppressKeyPress = False Then

                        ' 不正な入力を修正する
                        tmpTimeStr = convertValidTimeStr(tmpTimeStr, nextCaretPos)
                        tb.Text = tmpTimeStr
                        Debug.Print("tb.text=" & tb.Text & " :" & tmpTimeStr)
                        ' キャレットを移動させる
                        tb.SelectionStart = nextCaretPos
                        tb.SelectionLength = 0

                        ' The new text already holds the typed digit, so the original key press
                        ' must not reach the TextBox. Once the caret lands on 5 with a time IsDate
                        ' accepts, focus moves on to the next tab stop, but not after Back or
                        ' Delete.
                        e.SuppressKeyPress = True

                        ' 分[1]がアクティブな状態で１の位に数字が入った場合、
                        ' タブキーを押したのと同じ動作をする
                        If nextCaretPos = 5 And DateJpModule.IsDate(tmpTimeStr) And Not (e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete) Then
                            '値の入ったテキストボックスが最後の入力の場合
                            Me.Parent.SelectNextControl(Me, True, True, True, True)
                        End If
                    End If

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' On leaving, the box is rewritten as zero-padded HH:mm through DateJp.CDate, or reset to the
    ''' blank mask when IsDate rejects it.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        If DateJpModule.IsDate(tb.Text) = False Then
            tb.Text = "  :  "
        Else
            tb.Text = Format(DateJp.CDate(tb.Text), "HH:mm")
        End If
    End Sub

    ''' <summary>
    ''' A control focused by keyboard keeps normal click behaviour once the mouse moves over it; for
    ''' a click that brings focus, GotFocus sets the flag again after this.
    ''' </summary>
    Private Sub TextBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.MouseEnter
        'mouseenterでフォーカスされてない状態にする
        mIsFocus = False
    End Sub

    Private Sub TextBox1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) _
                    Handles TextBox1.MouseUp
        ' クリックで全選択
        If Me.mIsFocus Then
            tb.SelectAll()
            Me.mIsFocus = False
        End If
    End Sub

    ''' <summary>
    ''' Checks each half of a candidate text against its range; a value that is too large keeps only
    ''' its tens digit, zero-padded, and nextCaretPos moves past it. A lone tens digit (second
    ''' character blank) is scaled by ten for the check, so "3 " counts as 30 and becomes "03" with
    ''' the caret at 3, while "2 " (20) waits for a second digit. Minutes work alike: "7 " becomes
    ''' "07", caret 5. Text without a colon returns the blank mask, and a blank half is copied
    ''' unchanged.
    ''' </summary>
    Private Function convertValidTimeStr(ByVal inTimeStr As String, ByRef nextCaretPos As Integer) As String
        Dim hh As Integer
        Dim hhStr As String
        Dim mi As Integer
        Dim miStr As String
        Dim retStr As String
        Dim cLoc As Integer

        'カーソルの位置　一番目１　二番目　２　三番目　３　４番目　４　５番目（つまり最後）　５　
        ' 入力された時間と分を取り出す
        cLoc = InStr(inTimeStr, ":")

        ' 一文字も数字(*)が入っていなければ終了
        ' ex: "  :  "
        If 0 = cLoc Then
            Return "  :  "
        End If

        ' 分が１あるいは２桁目にカーソルがある場合、時はスペースとする
        Dim europeTimeStr As String = ""

        If 1 = cLoc Then
            '最初にカーソルがきている時(3.5.7.9では起こらない）
            europeTimeStr = "  :" & Mid(inTimeStr & "  ", 2, 2)
        ElseIf 2 = cLoc Then
            'hhにスペース　mmまで
            europeTimeStr = " " & Mid(inTimeStr & "  ", 1, 4)
        ElseIf 3 = cLoc Then
            'すべて埋まっている場合は普通にさssれる　更にスペースで埋める
            europeTimeStr = Mid(inTimeStr & "  ", 1, 5)
        End If

        ' 入力された時間と分を取り出す
        hhStr = Mid(inTimeStr, 1, 2)            ' 時の桁
        hh = Val(hhStr)                  ' 時
        If " " = Mid(hhStr, 2, 1) Then
            hh = hh * 10
        End If

        ' Taking only two characters after the colon also drops the extra character left by
        ' setTimeStr's inserting cases, e.g. "12:534" becomes "12:53".
        miStr = Mid(inTimeStr, cLoc + 1, 2)     ' 分の桁
        mi = Val(miStr)         ' 分
        If " " = Mid(miStr, 2, 1) Then
            mi = mi * 10
        End If

        ' 入力がない場合は、そのまま出力する
        If "  " = Mid(inTimeStr, 1, 2) Then
            GoTo NOT_INPUT_HOUR
        End If

        ' 入力値を修正する
        If (0 <= hh And hh <= 23) Then
        Else
            hh = Fix(hh / 10)
            hhStr = String.Format("{0,2:00}", hh)
            nextCaretPos = 3
        End If
NOT_INPUT_HOUR:

        ' 入力がない場合は、そのまま出力する
        If "  " = Mid(inTimeStr, 4, 2) Then
            GoTo NOT_INPUT_MINITE
        End If

        ' 入力値を修正する
        If (0 <= mi And mi <= 59) Then
        Else
            mi = Fix(mi / 10)
            miStr = String.Format("{0,2:00}", mi)
            nextCaretPos = 5
        End If
NOT_INPUT_MINITE:

        retStr = hhStr & ":" & miStr

        Return retStr
    End Function

    ''' <summary>
    ''' Turns one key into the next candidate text and caret position without touching the TextBox.
    ''' The caret first maps to a slot: 0 before the hours, 1 between the hour digits, 2 or 3 after
    ''' them, 4 between the minute digits, 5 at the end. isCancelKey is set, and the returned text
    ''' ignored, for non-digit keys, a digit that pushes the hour past 23 or the minute past 59,
    ''' Backspace at slot 0, and any key but Backspace at the end.
    ''' </summary>
    Private Function setTimeStr(ByVal key1 As Keys, ByRef isCancelKey As Boolean, ByRef nextCaretPos As Integer) As String
        'key1-キーボードの数字
        'keyFlag
        'B -BackSapce
        'D -Delete
        Dim keyFlag As String
        Dim dataLen As Integer       ' キーボード入力にしたがう置き換え対象
        Dim retStr As String
        Dim i As Integer
        Dim timeStr As String

        Dim tmpHour As Integer
        Dim tmpMinute As Integer

        Dim selLen As Integer
        Dim oriM As String       ' 元の値
        Dim newM As String       ' 置き換える値

        Dim cPos As en.CaretPosition

        '
        ' キャレット位置のキャッシュ
        ' テキストボックスのキャレット位置を用いて動作を制御することが
        ' 不適切と考えられるため
        '
        If 0 = tb.SelectionStart Then
            cPos = en.CaretPosition.OUT_LEFT
        ElseIf 1 = tb.SelectionStart Then
            cPos = en.CaretPosition.HH_1
        ElseIf 2 = tb.SelectionStart Or 3 = tb.SelectionStart Then
            cPos = en.CaretPosition.HH_2
        ElseIf 4 = tb.SelectionStart Then
            cPos = en.CaretPosition.MI_1
        ElseIf 5 = tb.SelectionStart Then
            cPos = en.CaretPosition.MI_2
        End If

        ' DelキーとBackspaceキーは同じ動作なため、まとめて処理する
        keyFlag = ""

        If Keys.Back = key1 Then
            ' 前文字消去
            keyFlag = "B"
        ElseIf Keys.Delete = key1 Then
            ' 後文字削除
            keyFlag = "D"
        Else
            ' Keys values 96 to 105 are the keypad digits and 48 to 57 the main-row digits; both
            ' map to the same character.
            If 96 <= key1 And key1 <= 96 + 9 Then
                ' テンキーの０～９
                keyFlag = Mid("0123456789", key1 - 96 + 1, 1)
            ElseIf 48 <= key1 And key1 <= 48 + 9 Then
                ' 数字キーの０～９
                keyFlag = Mid("0123456789", key1 - 48 + 1, 1)
            Else
                ' キーが数字入力ではなければ、何もせず終了
                isCancelKey = True
                Return ""
            End If
        End If

        ' 変化させる箇所の文字数
        ' 0なら置換え、1以上なら置き換える文字列長さ
        selLen = tb.SelectionLength

        timeStr = ""

        ' With a selection, the selected characters are first replaced by the matching mask
        ' characters and Backspace acts as Delete; with all five selected (as after GotFocus) and
        ' caret 0, typing 1 starts from "  :  " and gives "1 :  ".
        If selLen = 0 Then
            timeStr = tb.Text
        Else
            ' 空白をつくる
            If keyFlag = "B" Then
                keyFlag = "D"
            End If

            newM = "  :  "

            For i = 0 To Len(tb.Text) - 1
                If tb.SelectionStart <= i And i <= tb.SelectionStart + selLen - 1 Then
                    oriM = Mid(newM, i + 1, 1)

                    timeStr = timeStr + oriM
                Else
                    timeStr = timeStr & Mid(tb.Text, i + 1, 1)
                End If
            Next
        End If

        ' カーソル位置で場合をわける
        ' 置き換える値
        If cPos = en.CaretPosition.OUT_LEFT Then
            ' 左外
            nextCaretPos = 0

            If keyFlag = "B" Then
                isCancelKey = True
                retStr = tb.Text
            ElseIf keyFlag = "D" Then
                retStr = Mid(timeStr, 2, 1) & " " & Mid(timeStr, 3)
            Else
                nextCaretPos = 1        ' 次回は１にカーソルを移動
                ' A digit before the hours is inserted: the old tens shifts to the units and the
                ' old units is dropped, so "12:34" plus 5 gives "51:34", which convertValidTimeStr
                ' reduces to "05:34".
                retStr = keyFlag & Mid(timeStr, 1, 1) & ":" & Mid(timeStr, 4, 2)
            End If

        ElseIf cPos = en.CaretPosition.HH_1 Then
            nextCaretPos = 1        ' 入力データより

            If keyFlag = "B" Then
                nextCaretPos = 0
                ' Backspace between the hour digits removes the tens and shifts the units left:
                ' "12:34" becomes "2 :34" with the caret at 0.
                retStr = Mid(timeStr, 2, 1) & " " & Mid(timeStr, 3)
            ElseIf keyFlag = "D" Then
                retStr = Mid(timeStr, 1, 1) & " " & Mid(timeStr, 3)
            Else
                ' 時の１の位
                nextCaretPos = 3        ' 次回は３にカーソルを移動

                ' A blank tens character reads as the new digit alone, so " " joined with 5 gives
                ' 5.
                tmpHour = Val(Mid(timeStr, 1, 1) + keyFlag)
                ' 範囲は 0～23
                If 0 <= tmpHour And tmpHour <= 23 Then
                    retStr = Mid(timeStr, 1, 1) + keyFlag & Mid(timeStr, 3)
                Else
                    ' キー入力を無効にする
                    isCancelKey = True
                    retStr = tb.Text
                End If
            End If

        ElseIf cPos = en.CaretPosition.HH_2 Then
            nextCaretPos = 3        ' 入力データより

            If keyFlag = "B" Then
                nextCaretPos = 1
                retStr = Mid(timeStr, 1, 1) & " " & Mid(timeStr, 3)
            ElseIf keyFlag = "D" Then
                ' Removes the minute tens and shifts the units left, padding with a blank;
                ' Backspace at slot 4 does the same.
                retStr = Mid(timeStr, 1, 3) & Mid(timeStr, 5) & " "
            Else
                ' The digit is inserted before the minutes, giving six characters until
                ' convertValidTimeStr trims them.
                nextCaretPos = 4        ' 次回は４にカーソルを移動

                ' 分の１０の位
                retStr = Mid(timeStr, 1, 3) + keyFlag & Mid(timeStr, 4)
            End If
        ElseIf cPos = en.CaretPosition.MI_1 Then
            nextCaretPos = 4        ' 入力データより

            If keyFlag = "B" Then
                nextCaretPos = 3
                retStr = Mid(timeStr, 1, 3) & Mid(timeStr, 5) & " "
            ElseIf keyFlag = "D" Then
                retStr = Mid(timeStr, 1, 4) & " "
            Else
                nextCaretPos = 5        ' 次回は５にカーソルを移動

                tmpMinute = Val(Mid(timeStr, 4, 1) + keyFlag)
                ' 範囲は 0～59
                If 0 <= tmpMinute And tmpMinute <= 59 Then
                    retStr = Mid(timeStr, 1, 4) + keyFlag
                Else
                    ' キー入力を無効にする
                    isCancelKey = True
                    retStr = tb.Text
                End If
            End If
        ElseIf cPos = en.CaretPosition.MI_2 Then
            nextCaretPos = 4        ' そのまま

            If keyFlag = "B" Then
                retStr = Mid(timeStr, 1, 4) & " "
            Else
                isCancelKey = True
                ' The placeholder is never shown because isCancelKey is set.
                retStr = "??:??"
            End If

        End If

        Return retStr

    End Function

    '***********************
    '*   イベント       *
    '***********************
    Public Event _MyChange(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Fires for every change, including those written by KeyDown, Up/Down stepping, LostFocus and
    ''' the Text setter.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        RaiseEvent _MyChange(sender, e)
    End Sub
End Class
