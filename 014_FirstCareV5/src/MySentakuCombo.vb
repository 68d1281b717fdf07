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

    ''' <summary>
    ''' Lists the categories of the progress notes (M_記録設定_選択項目, 項目名 経過記録_分類) that have sample
    ''' sentences (rows of M_記録設定_経過記録 under 経過記録_内容), newest first: the text is the category,
    ''' the key its 選択項目 number.
    ''' </summary>
    Public Sub _Myデータ読込み_経過記録文例あり()
        Dim list As List(Of cデータ_記録設定_選択項目) = cデータ_基本.MakeリストOf基本データ(Of cデータ_記録設定_選択項目)("M_記録設定_選択項目",
            " [項目名] = '経過記録_分類' AND EXISTS(SELECT * FROM M_記録設定_経過記録 AS B WHERE B.[選択項目] = [M_記録設定_選択項目].[選択項目] AND B.[項目名] = '経過記録_内容' AND B.[レコード削除情報] IS NULL) ",
            " 登録seq番号 DESC ")
        Fill(list)
    End Sub

    ''' <summary>
    ''' Lists the choices kept under _Myヒストリ項目名 in M_記録設定_選択項目 (those 初期値情報 shows), newest
    ''' first: the text is the choice, the key its 選択項目 number.
    ''' </summary>
    Public Overloads Sub _Myデータ読込み()
        Fill(cデータ_基本.MakeリストOf基本データ(Of cデータ_記録設定_選択項目)("M_記録設定_選択項目", "", " 登録seq番号 DESC ").FindAll(Function(d) d.項目名 = _Myヒストリ項目名))
    End Sub

    Private Sub Fill(ByVal list As List(Of cデータ_記録設定_選択項目))
        With ComboBox1
            .BeginUpdate()
            .Items.Clear()
            For Each d As cデータ_記録設定_選択項目 In list
                .Items.Add(New FCLib.cComboData(FCLib.fc.s文字関係.DecodeChar(d.値, True), CStr(d.選択項目)))
            Next
            .EndUpdate()
        End With
    End Sub

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        If _is数値以外入力不許可 AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

End Class
