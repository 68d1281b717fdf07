Imports System.ComponentModel

''' <summary>
''' Progress window of report building and of work run in the background: a title, a progress bar (or a fixed
''' message) and a cancel button. Given a DoWork handler, ShowDialog runs it on a BackgroundWorker and closes
''' when it ends (AsyncError holds what it threw; a cancelled run closes with DialogResult.Cancel).
''' </summary>
Public Class d印刷インジケータ_base
    Inherits Form

    Public WithEvents btnキャンセル As Button
    Private lblタイトル As Label
    Private pbar進行状況 As ProgressBar
    Private WithEvents worker As BackgroundWorker
    Private workerArgument As Object

    Public Property AsyncError As Exception

    Public Sub New()
        Me.Text = "印刷"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(380, 110)
        Me.StartPosition = FormStartPosition.CenterParent
        lblタイトル = New Label With {.Left = 12, .Top = 12, .Width = 356, .Height = 20}
        pbar進行状況 = New ProgressBar With {.Left = 12, .Top = 38, .Width = 356, .Height = 20, .Minimum = 0, .Maximum = 0}
        btnキャンセル = New Button With {.Text = "キャンセル", .Left = 288, .Top = 70, .Width = 80, .Height = 28}
        Me.Controls.AddRange(New Control() {lblタイトル, pbar進行状況, btnキャンセル})
    End Sub

    Public Sub New(doWork As DoWorkEventHandler, argument As Object, title As String, max As Integer, start As Integer)
        Me.New()
        worker = New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
        AddHandler worker.DoWork, doWork
        workerArgument = argument
        タイトル更新(title)
        最大値更新(max, start)
    End Sub

    Private mSupportsCancellation As Boolean = True
    Public Property SupportsCancellation As Boolean
        Get
            Return mSupportsCancellation
        End Get
        Set(value As Boolean)
            mSupportsCancellation = value
            btnキャンセル.Visible = value
        End Set
    End Property

    Public Sub タイトル更新(title As String)
        lblタイトル.Text = title
        Refresh()
    End Sub

    ''' <summary>Sets the range of the bar and puts it at the start value.</summary>
    Public Sub 最大値更新(max As Integer, start As Integer)
        pbar進行状況.Minimum = 0
        pbar進行状況.Maximum = Math.Max(0, max)
        pbar進行状況.Value = Math.Max(0, Math.Min(start, pbar進行状況.Maximum))
    End Sub

    ''' <summary>Moves the bar to the value; -1 steps it by one.</summary>
    Public Sub 現在値更新(value As Integer)
        If value = -1 Then value = pbar進行状況.Value + 1
        pbar進行状況.Value = Math.Max(pbar進行状況.Minimum, Math.Min(value, pbar進行状況.Maximum))
        If Visible Then Application.DoEvents()
    End Sub

    Public Sub ShowStaticMessageInsteadOfProgress(message As String)
        pbar進行状況.Visible = False
        lblタイトル.Height = 50
        lblタイトル.Text = lblタイトル.Text & vbCrLf & message
    End Sub

    Private Sub d印刷インジケータ_base_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If worker IsNot Nothing AndAlso Not worker.IsBusy Then worker.RunWorkerAsync(workerArgument)
    End Sub

    Private Sub worker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles worker.ProgressChanged
        現在値更新(e.ProgressPercentage)
    End Sub

    Private Sub worker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles worker.RunWorkerCompleted
        AsyncError = e.Error
        DialogResult = If(e.Cancelled, DialogResult.Cancel, DialogResult.OK)
        Close()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        If worker IsNot Nothing AndAlso worker.IsBusy Then worker.CancelAsync()
    End Sub
End Class
