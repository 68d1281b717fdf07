''' <summary>
''' Progress dialog for the charge calculation: public fields hold the total and current user
''' counts, and Cancel only sets Is強制終了.
''' </summary>
Public Class d請求計算_進行状況
    Public Total利用者数 As Integer = 0
    Public n番目の利用者 As Integer = 0
    Public Is強制終了 As Boolean = False

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.Is強制終了 = True
    End Sub

    Private Sub d請求計算_進行状況_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        With Me

            fc_.センタリング_ウィンドウ(Me)

            .lblMsg.Text = "計算を開始します。"
            With .pbar進行状況
                .Minimum = 0
                .Value = 0
                ' Total利用者数 must be set before the form loads, because Maximum is fixed here.
                .Maximum = Me.Total利用者数
            End With

        End With
    End Sub
End Class
