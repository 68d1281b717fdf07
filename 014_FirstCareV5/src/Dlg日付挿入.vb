''' <summary>
''' Dialog form that takes one date from MyDate1 and leaves it in the public field 日付Str, in the era
''' style of whichever radio button is checked.
''' </summary>
Public Class Dlg日付挿入
    Public 日付Str As String

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        lbl和暦漢字例.Text = FCLib.fc.d日付関係.Get元号 & "○年○月○日"
        lbl和暦略号例.Text = FCLib.fc.d日付関係.Get英略元号 & "○○○"
    End Sub

    Private Sub btn挿入_Click(sender As System.Object, e As System.EventArgs) Handles btn挿入.Click
        ' An empty date shows a message and returns early, leaving 日付Str unchanged and the form
        ' open.
        If FCLib.mAdo.isNullDate(MyDate1._My日付) Then
            MsgBox("年月日が入力されていません。")
            Exit Sub
        End If

        If RadioButton1.Checked Then
            日付Str = FCLib.fc.d日付関係.和暦YMD(MyDate1._My日付)
        ElseIf RadioButton2.Checked Then
            日付Str = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(MyDate1._My日付)
        End If
        Me.Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As System.Object, e As System.EventArgs) Handles btnキャンセル.Click
        Me.Close()
    End Sub

End Class
