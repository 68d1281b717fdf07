#Region "waitカーソル"
''' <summary>画面呼び出し前にカーソルを保留に変えて、ユーザーがボタン押してから処理終わるまで、分かり易いカーソルにしながら、ロック出来る様にする。</summary>
Public Class cWaitカーソル
    Implements IDisposable
    Dim mForm As Form
    Dim mIsDisableForm As Boolean
    ''' <summary>
    ''' Meant for a Using block. The form keeps the wait cursor and stays disabled until Dispose
    ''' runs, so an exception thrown inside the block still gives the form back.
    ''' </summary>
    Public Sub New(formx As Form, Optional isFormDisable As Boolean = True)
        mForm = formx
        mForm.Cursor = Cursors.WaitCursor
        mIsDisableForm = isFormDisable
        ' With isFormDisable False only the cursor changes, and Dispose then leaves Enabled
        ' alone.
        If mIsDisableForm = True Then mForm.Enabled = False
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If

        ' Restores Cursors.Default, not whatever cursor the form had before construction.
        mForm.Cursor = Cursors.Default
        If mIsDisableForm = True Then mForm.Enabled = True
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
#End Region
