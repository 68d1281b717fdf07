''' <summary>
''' Modal dialog that closes with DialogResult OK or Cancel, with Button1 also giving Cancel; on
''' load it fills the "@" placeholders in two labels and the OK button's caption with a year-month
''' string.
''' </summary>
Public Class d請求計算終了後
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Interrupting also closes with Cancel, the same result as 取り扱わない.
        Cancel_Button_Click(Nothing, Nothing)
    End Sub

    Private Sub d請求計算終了後_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' 表示メッセージ／ボタン種をセット
        Dim prevDate As String = FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.翌月または前月(#4/1/2018#, -1), False)
        ' Only Label2 gets the full-width form via StrConv; Replace swaps every "@" in each text.
        Label2.Text = Replace(Label2.Text, "@", StrConv(prevDate, vbWide))
        OK_Button.Text = Replace(OK_Button.Text, "@", prevDate)
        Label4.Text = Replace(Label4.Text, "@", prevDate)
    End Sub
End Class
