''' <summary>
''' Attaches a handler with an empty body to the Load event of DateS計画変更日, so loading that control
''' runs no code here.
''' </summary>
Public Class f提供サービス計画書_訪問看護情報提供書

    Private Sub DateS計画変更日_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateS計画変更日.Load

    End Sub
End Class
