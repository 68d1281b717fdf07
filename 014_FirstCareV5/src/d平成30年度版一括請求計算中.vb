''' <summary>
''' Wait dialog for the batch billing recalculation: Load shows its first state and arms Timer1, and
''' the single tick runs the recalculation, passing it the label and bar to update, then closes.
''' </summary>
Public Class d平成30年度版一括請求計算中
    Private Sub dメンテナンス中_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = fc_.iアイコン関係.Getアイコン()
        Me.lblMsg.Text = "しばらくお待ちください"
        Me.Refresh()

        Me.pbar進行状況.Maximum = 100
        Me.pbar進行状況.Value = 0
        Me.pbar進行状況.Increment(10)
        Me.pbar進行状況.Refresh()
        Me.Text = "一括請求計算中..."

        ' Running the work from the timer lets the form appear and paint before the long call
        ' blocks.
        Me.Timer1.Enabled = True
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabling first keeps the recalculation to one run.
        Me.Timer1.Enabled = False 'タイマーを止める

        Me.lblMsg.Text = "DBからデータを読み込んでいます..."
        With Me.pbar進行状況
            .Value = 0
            .Maximum = 100
            .Value = 50
            .Increment(0)
            .Refresh()
        End With

        With Me.pbar進行状況
            .Increment(10 * 4)
            .Refresh()
            For ii As Integer = 0 To 2
                FCLib.fc._DoEvents()
                FCLib.fc._Sleep(500)
            Next
        End With

        Call Patch_平成30年度4月報酬改定_請求再計算(Me.lblMsg, Me.pbar進行状況)
        Me.Close()
    End Sub
End Class
