''' <summary>
''' Holds a form in the wait state while a panel is refilled (Using ... StartWait): the wait cursor
''' is shown and the panel's layout is suspended; Dispose performs the layout once and puts the
''' cursor back.
''' </summary>
Public NotInheritable Class SyncWaiter
    Implements IDisposable

    Private ReadOnly mForm As Form
    Private ReadOnly mPanel As Control
    Private ReadOnly mCursor As Cursor
    Private mDisposed As Boolean

    Private Sub New(ByVal form As Form, ByVal panel As Control)
        mForm = form
        mPanel = panel
        If mForm IsNot Nothing Then
            mCursor = mForm.Cursor
            mForm.Cursor = Cursors.WaitCursor
        End If
        If mPanel IsNot Nothing Then mPanel.SuspendLayout()
    End Sub

    Public Shared Function Start(ByVal form As Form, ByVal panel As Control) As SyncWaiter
        Return New SyncWaiter(form, panel)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If mDisposed Then Exit Sub
        mDisposed = True
        If mPanel IsNot Nothing Then mPanel.ResumeLayout(True)
        If mForm IsNot Nothing Then mForm.Cursor = mCursor
    End Sub

End Class
