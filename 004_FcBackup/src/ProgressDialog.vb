' Runs a task behind a progress window: OnShown wires a Progress to ShowReport, awaits TaskFunc
' with it, then closes whether the task finished or threw. The cancel button only signals the
' CancellationTokenSource, so the task must poll CancellationToken or CancellationPendingFunc
' itself to stop.
Imports System.Threading

''' <summary>
''' Runs TaskFunc once the dialog is shown, shows its progress reports and closes when it ends.
''' TaskFunc starts on the UI thread; an exception it throws is kept in TaskException.
''' </summary>
Partial Public Class ProgressDialog
    Private ReadOnly cancellation_ As New CancellationTokenSource()

    Public Property TaskFunc As Func(Of IProgress(Of BackupProgressReport), Task)
    Public Property ShowExceptionMessage As Boolean = True
    Public Property TaskException As Exception

    Public Property SupportsCancel As Boolean
        Get
            Return cancelButton_.Visible
        End Get
        Set(value As Boolean)
            cancelButton_.Visible = value
        End Set
    End Property

    Public ReadOnly Property CancellationToken As CancellationToken
        Get
            Return cancellation_.Token
        End Get
    End Property

    ''' <summary>
    ''' Gives code that polls a Func(Of Boolean) the same cancellation state as the token.
    ''' </summary>
    Public ReadOnly Property CancellationPendingFunc As Func(Of Boolean)
        Get
            Return AddressOf CancellationPending
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Function CancellationPending() As Boolean
        Return cancellation_.IsCancellationRequested
    End Function

    Protected Overrides Async Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)
        ' Progress created on the UI thread posts each report back to that thread, so ShowReport
        ' can update controls.
        Dim progress As New Progress(Of BackupProgressReport)(AddressOf ShowReport)
        Try
            If TaskFunc IsNot Nothing Then Await TaskFunc(progress)
        Catch ex As Exception
            TaskException = ex
            LoggerHelper.Instance.WriteError("処理中にエラーが発生しました。", ex)
            If ShowExceptionMessage Then
                MessageBox.Show(Me, ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
        ' Close runs after success or a caught exception alike, so callers check TaskException to
        ' tell them apart.
        Close()
    End Sub

    Private Sub ShowReport(report As BackupProgressReport)
        If report Is Nothing Then Return
        If report.TotalCount.HasValue Then progressBar.Maximum = Math.Max(report.TotalCount.Value, 0)
        ' Value is clamped to 0..Maximum, e.g. Maximum 10 with ProcessedCount 12 shows 10.
        If report.ProcessedCount.HasValue Then progressBar.Value = Math.Min(Math.Max(report.ProcessedCount.Value, 0), progressBar.Maximum)
        If report.Text IsNot Nothing Then messageLabel.Text = report.Text
    End Sub

    Private Sub cancelButton__Click(sender As Object, e As EventArgs) Handles cancelButton_.Click
        cancellation_.Cancel()
        cancelButton_.Enabled = False
    End Sub
End Class
