' Lets the user pick one add/subtract value from a list the caller supplies. The load handler
' fills the combo box and preselects the entry equal to the value passed in. OK returns the chosen
' item's full key through the public field.
Imports FCLib

Public Class dlg一括設定_値選択

    Public 参照_加減算_値List As String()

    Public 決定_値 As String '[参照呼出]の返り値

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The placeholder item carries an empty key, so choosing it counts as no selection.
        If IsNothing(ComboBox1.SelectedItem) OrElse "" = CType(ComboBox1.SelectedItem, cComboData).内部キー Then
            MsgBox("値を選択してください。")
            Exit Sub
        End If
        決定_値 = CType(ComboBox1.SelectedItem, cComboData).内部キー

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg一括設定_値選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each row As String In 参照_加減算_値List
            ' A row whose integer value is 1 or less becomes a placeholder instead of a choice.
            ' Each such row adds another placeholder and selects index 0.
            If fc.ToInt(row, False) <= 1 Then
                ComboBox1.Items.Add(New cComboData("(値を選択してください)", ""))
                ComboBox1.SelectedIndex = 0
            Else

                Dim 表示用 As String = row
                ' The display text drops everything up to the first period, while the key keeps
                ' the whole row.
                If 0 < InStr(row, ".") Then
                    表示用 = Mid(表示用, InStr(表示用, ".") + 1)
                End If
                Dim keyItem As New cComboData(表示用, row)
                ComboBox1.Items.Add(keyItem)
                ' Matching is done on the full row, so the preselected value must be passed
                ' exactly as it appears in the list.
                If row = 決定_値 Then
                    ComboBox1.SelectedIndex = ComboBox1.Items.Count - 1

                End If

            End If

        Next
    End Sub
End Class
