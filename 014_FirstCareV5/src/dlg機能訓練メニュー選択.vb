' Written from its caller (H27機能訓練計画書_プログラム内容_MultiRowControlsManager: a new program row starts from the training item chosen here); the items are the offered ones of the 機能訓練 master (cデータ_機能訓練記録02_詳細._機能訓練マスター).
''' <summary>
''' Picks one training item of the 機能訓練 master for a new line of the functional-training plan: the
''' items still offered (有効フラグ), shown as category 1 / category 2 / name. OK hands its PK back in
''' m選択済み_PK_機能訓練.
''' </summary>
Public Class dlg機能訓練メニュー選択

    ''' <summary>The PK_訓練内容 of the item chosen (0 until OK).</summary>
    Public m選択済み_PK_機能訓練 As Integer = 0

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lst訓練内容.Items.Clear()
        For Each item As cデータ_登録情報_機能訓練_訓練内容 In cデータ_機能訓練記録02_詳細._機能訓練マスター.Values
            If Not item.有効フラグ Then Continue For
            Dim text As String = String.Join(" / ", {item._カテゴリ1名, item._カテゴリ2名, item._訓練内容名}.Where(Function(s) Not String.IsNullOrEmpty(s)))
            lst訓練内容.Items.Add(New cComboData(text, item.PK_訓練内容))
        Next
        If lst訓練内容.Items.Count > 0 Then lst訓練内容.SelectedIndex = 0
    End Sub

    Private Sub lst訓練内容_DoubleClick(sender As Object, e As EventArgs) Handles lst訓練内容.DoubleClick
        btnOK.PerformClick()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If lst訓練内容.SelectedItem Is Nothing Then
            MsgBox("訓練内容を選んでください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        m選択済み_PK_機能訓練 = fc.ToInt(CType(lst訓練内容.SelectedItem, cComboData).内部キー, False)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
