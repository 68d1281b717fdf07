' Progress dialog shown while print or CSV data is built, written from its callers: InitContols(title, message), Show, lblMsg / pbar進行状況 passed to the Exec… routines, which poll Isキャンセル.
Public Class d印刷中

    ''' <summary> True once the cancel button was pressed; the running routine stops at its next check. </summary>
    Public ReadOnly Property Isキャンセル As Boolean
        Get
            Return mIsキャンセル
        End Get
    End Property
    Private mIsキャンセル As Boolean = False

    ''' <summary> Sets the caption and the first message, and resets the bar and the cancel flag. </summary>
    Public Sub InitContols(ByVal タイトル As String, ByVal メッセージ As String)
        mIsキャンセル = False
        Me.Text = タイトル
        Me.lblMsg.Text = メッセージ
        With Me.pbar進行状況
            .Minimum = 0
            .Maximum = 100
            .Value = 0
        End With
        Me.btnキャンセル.Enabled = True
    End Sub

    Private Sub d印刷中_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = iアイコン関係.Getアイコン()
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        mIsキャンセル = True
        Me.btnキャンセル.Enabled = False
        Me.lblMsg.Text = "キャンセルしています..."
        Me.lblMsg.Refresh()
    End Sub

End Class
