''' <summary>
''' The mode switch of the frame (RunNew_タブボタン_タブシート, without 居住 mode): asks to go from
''' 居宅支援 to サービス提供 (d業務切替_支援提供) or back (d業務切替_提供支援); OK switches.
''' </summary>
Public Class d業務切替_支援提供
    Inherits Form

    Public Sub New()
        Me.New("居宅介護支援", "サービス提供")
    End Sub

    Protected Sub New(ByVal i現在のモード As String, ByVal i切替先のモード As String)
        Dim lbl As New Label With {
            .AutoSize = False, .Location = New Point(12, 12), .Size = New Size(336, 60),
            .TextAlign = ContentAlignment.MiddleCenter,
            .Text = "現在は【" & i現在のモード & "モード】です。" & vbCrLf & "【" & i切替先のモード & "モード】に切り替えますか？"}
        Dim btnOK As New Button With {.Text = "切替", .DialogResult = DialogResult.OK, .Location = New Point(92, 84), .Size = New Size(80, 26)}
        Dim btnCancel As New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(188, 84), .Size = New Size(80, 26)}
        Me.Controls.AddRange(New Control() {lbl, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.ClientSize = New Size(360, 122)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "業務切替"
    End Sub
End Class

Public Class d業務切替_提供支援
    Inherits d業務切替_支援提供

    Public Sub New()
        MyBase.New("サービス提供", "居宅介護支援")
    End Sub
End Class
