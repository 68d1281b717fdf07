' Runs a splash form that polls once a second while startup proceeds. Each tick it closes itself
' if a login dialog is already shown, a second instance is detected or the splash-erase flag is
' set, and otherwise animates a "starting" label.
Imports FCLib
Public NotInheritable Class f起動時のロゴ画面
  Private is初回チェック済み As Boolean = False
  Private mTimerCnt As Integer = 0
  Private Sub fTOP画面_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Timer1.Enabled = True
    Timer1.Interval = 1000

    Label1.ForeColor = Color.FromArgb(192, 192, 192)
  End Sub

  Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
    Dim oGr As Graphics = e.Graphics
    ' 内側の長方形を定義
    Dim r = New Rectangle()
    r.X = 0
    r.Y = 0
    ' DrawRectangle also paints the pixel at X+Width, so one is taken off each size to keep the
    ' right and bottom edges visible.
    r.Width = PictureBox1.Width - 1     '# 小さくしないと 境界線が欠ける
    r.Height = PictureBox1.Height - 1

    '## + 内側の長方形を描く。
    Dim p As New Pen(Color.FromArgb(192, 192, 192))
    oGr.DrawRectangle(p, r)
    p.Dispose()
  End Sub

  Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    If fc_.__Isログインダイアログ表示済み Then
      Me.Close() '● ログイン画面は、２重起動中でもモードレスで出す場合がある
      Exit Sub
    End If

    If fc_.Is二重起動を検知 Then
      Timer1.Enabled = False
      Me.Close()
      Exit Sub
    End If
    '
    Dim IsCloseOK As Boolean =
              fc.Isスプラッシュスクリーン消去
    If IsCloseOK Then
      Timer1.Enabled = False
      Me.Close() : Exit Sub
    End If
    '
    If mTimerCnt = 0 Then
      Label1.ForeColor = Color.FromArgb(160, 160, 160)
      Label1.Text = "起動中です..."
      mTimerCnt += 1
    ElseIf mTimerCnt = 1 Then
      Label1.ForeColor = Color.FromArgb(192, 192, 192)
      Label1.Text = "起動中です."
      mTimerCnt += 1
    Else
      Label1.ForeColor = Color.FromArgb(170, 170, 170)
      Label1.Text = "起動中です.."
      mTimerCnt = 0
    End If
  End Sub
End Class
