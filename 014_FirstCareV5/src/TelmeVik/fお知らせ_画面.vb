' Opens the configured web pages in the default browser from two image buttons and a link label.
' The embedded browser lets its first navigation through, which loads the local notice page. Every
' later navigation is cancelled; http, https and mailto addresses are handed to the system shell
' instead.
Imports FirstCareV5
Public Class fお知らせ_画面
    Private isInit As Boolean

    Private Sub MyImageボタン1__MyClick(sender As Object, e As EventArgs) Handles MyImageボタン1._MyClick
        Process.Start(My.Settings.ServiceInfoURL)
    End Sub


    Private Sub MyImageボタン2__MyClick(sender As Object, e As EventArgs) Handles MyImageボタン2._MyClick

        Process.Start(My.Settings.BeesCommunityURL)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(My.Settings.ServiceInfoURL)
    End Sub

    Private Sub WebBrowser1_Navigating(sender As Object, e As WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        Try
            ' isInit is False only on the first navigation, so that load proceeds and every later
            ' one is cancelled.
            If isInit Then
                Dim scheme As String = e.Url.Scheme
                If String.Equals(scheme, Uri.UriSchemeHttp, StringComparison.OrdinalIgnoreCase) OrElse
                    String.Equals(scheme, Uri.UriSchemeHttps, StringComparison.OrdinalIgnoreCase) OrElse
                    String.Equals(scheme, Uri.UriSchemeMailto, StringComparison.OrdinalIgnoreCase) Then
                    ' Other schemes, such as file, are cancelled without being opened.
                    Process.Start(e.Url.ToString)
                End If
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try

        ' Set after the Try, so it becomes True even if handling the URL threw.
        isInit = True
    End Sub


    ''' <summary>
    ''' Empty, so new-window requests are not cancelled here.
    ''' </summary>
    Private Sub WebBrowser1_NewWindow(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow

    End Sub

End Class
