''' <summary>
''' The main frame (Run.メインフレームForm): an MDI container holding the tab-button strip
''' (zBaseタブボタン), the background panel (Panel1) and the status bar with the notice page
''' (zBaseステータス, WebBrowser1). Run and RunNew_タブボタン_タブシート lay it out; its start-up
''' steps are in _fプログラム開始.Start.vb.
''' </summary>
Partial Public Class _fプログラム開始

    ''' <summary>
    ''' Set by RefreshTimer; the next Timer1 tick (RunNew_タブボタン_タブシート.Myタブボタン_時刻表示)
    ''' clears it and runs mCashManager.自動キャッシュ更新.
    ''' </summary>
    Public Is強制キャッシュ As Boolean = False

    ''' <summary>
    ''' Called after a screen switch or a bulk update: restarts the clock timer and asks its next
    ''' tick to refresh the caches.
    ''' </summary>
    Public Sub RefreshTimer()
        Dim isEnabled As Boolean = Timer1.Enabled
        Timer1.Enabled = False
        Is強制キャッシュ = True
        Timer1.Enabled = isEnabled
    End Sub

    ''' <summary>
    ''' Run.ShowMIB starts this timer after navigating WebBrowser1 to the notice page; the page is
    ''' shown in the status bar once it has loaded.
    ''' </summary>
    Private Sub MIB_Timer_Tick(sender As Object, e As EventArgs) Handles MIB_Timer.Tick
        If WebBrowser1.ReadyState <> WebBrowserReadyState.Complete Then
            Exit Sub
        End If
        MIB_Timer.Enabled = False
        WebBrowser1.Visible = True
        WebBrowser1.BringToFront()
    End Sub

    ''' <summary>
    ''' Under Mono the MDI client's window rises over its siblings when a screen is shown in it, and
    ''' would hide the tab-button strip that stands over the client area; the strip is put back on top.
    ''' </summary>
    Private Sub _fプログラム開始_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        zBaseタブボタン.BringToFront()
    End Sub
End Class
