' The main disease names (three history combos and a free line) shared by the nursing
' instruction, first-visit record and information-sheet screens.
Public Class My医療主たる傷病

    ' Raised when any of the names is edited.
    Public Event _MyValueChanged(sender As Object, e As EventArgs)

    ' Reloads the history lists of the three combos.
    Public Sub s_LoadData()
        hist主たる傷病名１._Myデータ読込み()
        hist主たる傷病名２._Myデータ読込み()
        hist主たる傷病名３._Myデータ読込み()
    End Sub

    Public Sub ClearData()
        hist主たる傷病名１._Myデータ取得または設定 = ""
        hist主たる傷病名２._Myデータ取得または設定 = ""
        hist主たる傷病名３._Myデータ取得または設定 = ""
        txt主たる傷病名_別途.Text = ""
    End Sub

    ' Adds the entered names to the history; blank ones are not kept.
    Public Sub SaveData()
        For Each h As MyHistoryCombo In {hist主たる傷病名１, hist主たる傷病名２, hist主たる傷病名３}
            If "" <> Trim(h._Myデータ取得または設定) Then
                h._Myデータ保存(Trim(h._Myデータ取得または設定))
            End If
        Next
    End Sub

    Private Sub 値変更(sender As Object, e As EventArgs) Handles hist主たる傷病名１._MyTextChanged, hist主たる傷病名２._MyTextChanged, hist主たる傷病名３._MyTextChanged, txt主たる傷病名_別途.TextChanged
        RaiseEvent _MyValueChanged(sender, e)
    End Sub

End Class
