''' <summary>
''' Drives the progress window fバックアップアップロード状況 of a backup upload, in kilobytes. The force-stop
''' button marks the upload as aborted; pbar進行状況_View reports that to the sending loop.
''' </summary>
Public Class cバックアップアップロード状況

    Private ReadOnly mForm As New fバックアップアップロード状況
    Private m強制終了 As Boolean = False

    Public Sub New()
        AddHandler mForm.Btn強制終了.Click, Sub(sender, e) m強制終了 = True
    End Sub

    Public Function Getフォーム_クライアント() As Form
        Return mForm
    End Function

    ''' <summary>The bar's full length in KB.</summary>
    Public Property pbarMaximum As Long
        Get
            Return mForm.pbar進行状況.Maximum
        End Get
        Set(value As Long)
            mForm.pbar進行状況.Maximum = CInt(Math.Min(Math.Max(value, 0), Integer.MaxValue))
        End Set
    End Property

    Public Property Visible As Boolean
        Get
            Return mForm.Visible
        End Get
        Set(value As Boolean)
            mForm.Visible = value
        End Set
    End Property

    Public Sub Show()
        mForm.Show()
        Application.DoEvents()
    End Sub

    Public Sub Close()
        mForm.Close()
    End Sub

    ''' <summary>Shows kb of the maximum as done; returns True once the force-stop button has been pressed.</summary>
    Public Function pbar進行状況_View(kb As Long) As Boolean
        With mForm.pbar進行状況
            .Value = CInt(Math.Min(Math.Max(kb, 0), .Maximum))
        End With
        Application.DoEvents()
        Return m強制終了
    End Function

    ''' <summary>Bytes as whole kilobytes, rounded up (1 byte is 1 KB).</summary>
    Public Shared Function BytesToKilobytes(bytes As Long) As Long
        Return (bytes + 1023) \ 1024
    End Function

End Class
