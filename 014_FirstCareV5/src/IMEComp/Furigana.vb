Namespace IMEComp
    ''' <summary>
    ''' Reads the reading of what is typed into a text box and reports it through Converted, so name
    ''' screens can fill their kana box as the name is typed. Without an input method whose
    ''' composition can be read (as under Mono), the reading is the kana the user types: each time the
    ''' box's text grows by kana (hiragana, katakana, ー), that added part is reported in hiragana.
    ''' </summary>
    Public Class Furigana

        Public Event Converted(ByVal sender As Object, ByVal e As ConvertedEventArgs)

        Private WithEvents mTextBox As TextBox
        Private mLastText As String

        Public Sub New(ByVal target As TextBox)
            mTextBox = target
            mLastText = If(target Is Nothing, "", target.Text)
        End Sub

        ''' <summary>The part added to the text (between the unchanged head and tail), or "" when text was only removed.</summary>
        Public Shared Function Get追加文字列(ByVal before As String, ByVal after As String) As String
            before = If(before, "") : after = If(after, "")
            If after.Length <= before.Length Then Return ""
            Dim head As Integer = 0
            While head < before.Length AndAlso before(head) = after(head)
                head += 1
            End While
            Dim tail As Integer = 0
            While tail < before.Length - head AndAlso before(before.Length - 1 - tail) = after(after.Length - 1 - tail)
                tail += 1
            End While
            Return after.Substring(head, after.Length - head - tail)
        End Function

        ''' <summary>The reading of s in hiragana, or Nothing when s is not all kana.</summary>
        Public Shared Function Toよみ(ByVal s As String) As String
            If String.IsNullOrEmpty(s) Then Return Nothing
            Dim sb As New System.Text.StringBuilder
            For Each ch As Char In s
                If ch >= ChrW(&H3041) AndAlso ch <= ChrW(&H3096) Then
                    sb.Append(ch)
                ElseIf ch >= ChrW(&H30A1) AndAlso ch <= ChrW(&H30F6) Then
                    sb.Append(ChrW(AscW(ch) - &H60))
                ElseIf ch = "ー"c OrElse ch = "ゝ"c OrElse ch = "ゞ"c Then
                    sb.Append(ch)
                Else
                    Return Nothing
                End If
            Next
            Return sb.ToString()
        End Function

        Private Sub mTextBox_TextChanged(sender As Object, e As EventArgs) Handles mTextBox.TextChanged
            Dim added As String = Get追加文字列(mLastText, mTextBox.Text)
            mLastText = mTextBox.Text
            Dim yomi As String = Toよみ(added)
            If yomi Is Nothing Then Exit Sub
            RaiseEvent Converted(Me, New ConvertedEventArgs(yomi, yomi.Length = 1, yomi.Length))
        End Sub

    End Class
End Namespace
