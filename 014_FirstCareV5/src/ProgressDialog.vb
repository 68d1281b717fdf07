''' <summary>
''' A modeless progress window for work done on the UI thread: the caller shows it, sets Value and
''' Message as it goes (each change is painted at once) and closes it when done.
''' </summary>
Public Class ProgressDialog

    Public Property Title As String
        Get
            Return Me.Text
        End Get
        Set(value As String)
            Me.Text = value
        End Set
    End Property

    Public Property Minimum As Integer
        Get
            Return ProgressBar1.Minimum
        End Get
        Set(value As Integer)
            ProgressBar1.Minimum = value
        End Set
    End Property

    Public Property Maximum As Integer
        Get
            Return ProgressBar1.Maximum
        End Get
        Set(value As Integer)
            ProgressBar1.Maximum = value
        End Set
    End Property

    ' Kept within Minimum..Maximum.
    Public Property Value As Integer
        Get
            Return ProgressBar1.Value
        End Get
        Set(value As Integer)
            ProgressBar1.Value = Math.Min(Math.Max(value, ProgressBar1.Minimum), ProgressBar1.Maximum)
            Repaint()
        End Set
    End Property

    Public Property Message As String
        Get
            Return lblMessage.Text
        End Get
        Set(value As String)
            lblMessage.Text = value
            Repaint()
        End Set
    End Property

    Public Property CancelButtonVisible As Boolean
        Get
            Return btnCancel.Visible
        End Get
        Set(value As Boolean)
            btnCancel.Visible = value
        End Set
    End Property

    ''' <summary>True while the window is shown (from Show until it is closed or disposed).</summary>
    Public ReadOnly Property IsShowed As Boolean
        Get
            Return Not Me.IsDisposed AndAlso Me.Visible
        End Get
    End Property

    ' The work runs on the UI thread, so the window is painted here rather than by the message loop.
    Private Sub Repaint()
        If Me.Visible Then
            Me.Refresh()
            Application.DoEvents()
        End If
    End Sub

End Class
