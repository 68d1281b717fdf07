''' <summary>
''' Handles the CheckedChanged event of radio訪問介護費区分_3 with an empty handler body.
''' </summary>
Public Class f吹き出し_A1_訪問型サービス


    Private Sub RadioButton14_CheckedChanged(sender As Object, e As EventArgs) Handles radio訪問介護費区分_3.CheckedChanged

    End Sub
End Class
