Partial Public Class f予定管理_スケジュール_画面
    Inherits System.Windows.Forms.Form

    ''' <summary>The screen's controller handles these (the link on the units, the limit change and the bulk delete of 〆).</summary>
    Public Event LinkClicked_単位数の説明(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>Not raised here: the controller adds its handler to btn区分支給限度額変更.Click itself.</summary>
    Public Event 区分支給限度額変更_Click(ByVal sender As Object, ByVal e As EventArgs)
    Public Event btn締め一括削除_Click(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Runs through the Handles clause, which re-attaches itself whenever LinkLabel1 is assigned.
    ''' Renaming the field means editing this clause, and the parameters must keep the LinkClicked
    ''' event's signature.
    ''' </summary>
    Private Sub クライアントForm_LinkClick_単位数の説明(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        RaiseEvent LinkClicked_単位数の説明(sender, e)
    End Sub
    Private Sub btn締め一括削除_Click_(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn締め一括削除.Click
        RaiseEvent btn締め一括削除_Click(sender, e)
    End Sub
End Class
