' Progress dialog for the batch billing recalculation. Load shows a wait message and enables
' Timer1, whose tick starts the recalculation routine with the label and progress bar, then closes
' the dialog with OK.
Imports FCLib

Public Class d平成31年度4月版一括請求計算中
  Private Sub dメンテナンス中_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Me.Icon = iアイコン関係.Getアイコン()

    Me.lblMsg.Text = "しばらくお待ちください"
    Me.Refresh()

    Me.pbar進行状況.Maximum = 100
    Me.pbar進行状況.Value = 0
    Me.pbar進行状況.Increment(10)
    Me.pbar進行状況.Refresh()

    Me.Text = "スケジュール確認中..."

    Me.Timer1.Enabled = True
  End Sub

  Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    ' Turning the timer off first keeps the tick body to one run, so the recalculation is not
    ' started again.
    Me.Timer1.Enabled = False

    Me.lblMsg.Text = "DBからデータを読み込んでいます..."
    With Me.pbar進行状況
      .Value = 0
      .Maximum = 100 '１ステップの量が大きいときは調節
      .Value = 50
      .Increment(0)
      .Refresh()

    End With
    With Me.pbar進行状況
      ' 50 plus 40 leaves the bar at 90 before the recalculation takes over the label and bar.
      .Increment(40)
      .Refresh()

      ' Runs three times, each with a 500 ms pause, before the recalculation starts.
      For i As Integer = 0 To 2 Step 1
        fc._DoEvents()
        fc._Sleep(500)
      Next i
    End With

    'メンテナンス実行
    Patch_平成31年度4月報酬改定_請求再計算(Me.lblMsg, Me.pbar進行状況)

    Me.DialogResult = DialogResult.OK
    Me.Close()
  End Sub
End Class
