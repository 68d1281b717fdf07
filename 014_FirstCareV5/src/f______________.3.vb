Partial Public Class f予定管理_スケジュール_画面
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs through the Handles clause, which re-attaches itself whenever LinkLabel1 is assigned.
    ''' Renaming the field means editing this clause, and the parameters must keep the LinkClicked
    ''' event's signature.
    ''' </summary>
    Private Sub クライアントForm_LinkClick_単位数の説明(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
    End Sub
End Class
