''' <summary>
''' Lets the user choose whether residential-service CSV output shows tax-inclusive amounts (saved
''' as "0") or the base amount (saved as "1") in PropIni_.CSV出力_居住サービス_税表示. The caller sets dlg基準年月
''' before showing the dialog. OK saves the choice, while Cancel writes nothing.
''' </summary>
Public Class dlg居住サービスCSV出力オプション
    Public dlg基準年月 As DateTime

    Private Sub dlg居住サービスCSV出力オプション_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' For example, September 2019 gives 201909, which is below 201910, so the 本体 option is
        ' disabled and 税込み is forced.
        If FCLib.fc.d日付関係.西暦YM_Int(dlg基準年月) >= 201910 Then
            rdo本体.Enabled = True
            Select Case PropIni_.CSV出力_居住サービス_税表示
                Case "0"
                    rdo税込み.Checked = True
                Case "1"
                    rdo本体.Checked = True
                ' Any saved value other than "0" or "1" falls back to 税込み.
                Case Else
                    rdo税込み.Checked = True
            End Select
        Else
            rdo本体.Enabled = False
            rdo税込み.Checked = True
        End If

    End Sub
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Const b本体 As Boolean = True

        ' Select Case True runs the first branch whose test holds, which is the checked radio
        ' button. If neither is checked, the setting stays unchanged.
        Select Case True
            Case b本体 = rdo税込み.Checked
                PropIni_.CSV出力_居住サービス_税表示 = "0"
            Case b本体 = rdo本体.Checked
                PropIni_.CSV出力_居住サービス_税表示 = "1"
            Case Else
        End Select

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
