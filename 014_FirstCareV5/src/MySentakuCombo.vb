''' <summary>
''' The choice combo of the record screens: a history combo (_Myヒストリ項目名) whose list is read
''' with duplicates removed and, where asked, a blank first item; _is数値以外入力不許可 lets only
''' digits be typed.
''' </summary>
Public Class MySentakuCombo
    Inherits MyHistoryCombo

    Public Property _is数値以外入力不許可 As Boolean

    ''' <summary>Reads the history list (is重複除去: each text once; is先頭に空行: a blank item first).</summary>
    Public Overloads Function _Myデータ読込み(ByVal itemName As String, ByVal is重複除去 As Boolean, ByVal is先頭に空行 As Boolean) As String()
        Dim hd() As String = MyBase._Myデータ読込み(itemName)
        If is重複除去 Then hd = hd.Distinct().ToArray()
        If is先頭に空行 Then hd = (New String() {""}).Concat(hd).ToArray()
        With ComboBox1
            .BeginUpdate()
            .Items.Clear()
            For Each v As String In hd
                .Items.Add(New FCLib.cComboData(v, v))
            Next
            .EndUpdate()
        End With
        Return hd
    End Function

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        If _is数値以外入力不許可 AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

End Class
