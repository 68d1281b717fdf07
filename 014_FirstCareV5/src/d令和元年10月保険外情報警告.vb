''' <summary>
''' Warnings of Run when the 保険外サービス sheets open: from 2019-10 the non-insurance services are
''' kept in their own master (M_登録情報_保険外サービス_201910), so the old ones must be copied over
''' (d令和元年10月保険外情報警告, after which Run opens the 各種登録情報 TOP with the bulk copy), and
''' the old master is only for months before 2019-10 (d令和元年10月旧保険外情報警告).
''' </summary>
Public Class d令和元年10月保険外情報警告
    Inherits Form

    Public Sub New()
        Me.New("令和元年10月以降の保険外サービスは、新しい保険外サービス情報に登録します。" & vbCrLf &
               "各種登録情報のTOP画面の「保険外一括複写」で、旧保険外サービス情報を複写してください。")
    End Sub

    Protected Sub New(ByVal iMessage As String)
        Dim lbl As New Label With {
            .AutoSize = False, .Location = New Point(12, 12), .Size = New Size(456, 72),
            .TextAlign = ContentAlignment.MiddleLeft, .Text = iMessage}
        Dim btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(200, 92), .Size = New Size(80, 26)}
        Me.Controls.AddRange(New Control() {lbl, btnOK})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnOK
        Me.ClientSize = New Size(480, 130)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "保険外サービス情報"
    End Sub
End Class

Public Class d令和元年10月旧保険外情報警告
    Inherits d令和元年10月保険外情報警告

    Public Sub New()
        MyBase.New("旧保険外サービス情報は、令和元年9月以前のサービス提供分に使います。" & vbCrLf &
                   "令和元年10月以降の分は、保険外サービス情報に登録してください。")
    End Sub
End Class
