''' <summary>
''' A tab-like bar of six MyButton controls that lets the user move between the pages of one plan
''' document. On load, the button whose TabIndex equals Run.PageNo is disabled and the rest are
''' enabled, so TabIndex doubles as the page number. A click is first re-raised to the host as
''' _MyButtonsClick. Only if 変更フラグ is still False afterwards does it call Run.DispatchPage with the
''' page index fixed to that button. The earlier _MyClicking event is forwarded as
''' _MyButtonsClicking with isCancel passed ByRef, so host handlers can veto the click before it
''' happens.
''' </summary>
Public Class My予防_計画書PageButton
    ''' <summary>
    ''' 画面変更フラグ
    ''' </summary>
    ''' <remarks></remarks>
    Public 変更フラグ As Boolean
#Region "イベント定義"
    ''' <summary>
    ''' ボタンをクリックしたかクリック後
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Event _MyButtonsClick(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' ボタンをクリックしたかクリック中
    ''' </summary>
    ''' <param name="sender">            イベントの発生源</param>
    ''' <param name="isCancel">           (初期値=False)trueにした場合動作抑止</param>
    ''' <remarks></remarks>
    Public Event _MyButtonsClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
#End Region
    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub My居宅_計画書PageButton_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The list fixes which buttons take part in the enable check; a button left out here keeps
        ' whatever Enabled state the designer gave it.
        Dim mylist As New List(Of MyButton)()
        mylist.Add(Me.btn基本情報1)
        mylist.Add(Me.btn基本情報2)
        mylist.Add(Me.btn基本チェック)
        mylist.Add(Me.btn支援計画)
        mylist.Add(Me.btn週間計画)
        mylist.Add(Me.btnサービス評価)

        For Each btn As MyButton In mylist
            ' Example: with Run.PageNo = 3, only the button whose TabIndex is 3 is disabled, so
            ' the page already shown cannot be requested again, and the other five stay clickable.
            If btn.TabIndex = Run.PageNo Then
                btn.Enabled = False
            Else
                btn.Enabled = True
            End If
        Next
    End Sub
    Private Sub btn基本情報1__MyClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn基本情報1._MyClick
        ' The host's handlers run synchronously inside RaiseEvent, so a handler that sets 変更フラグ to
        ' True here stops the DispatchPage call below; swapping these two steps would navigate
        ' before the host could react.
        RaiseEvent _MyButtonsClick(sender, e)
        If Me.変更フラグ = False Then
            ' The third argument is the page index, 0 to 5 in the same order as the buttons are
            ' listed in Load; the tab button and sheet numbers are the same in all six handlers.
            Run.DispatchPage(en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_予防計画書, 0, False)
        End If
    End Sub
    Private Sub btn基本情報2__MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn基本情報2._MyClick
        RaiseEvent _MyButtonsClick(sender, e)
        If Me.変更フラグ = False Then
            Run.DispatchPage(en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_予防計画書, 1, False)
        End If
    End Sub
    Private Sub btn基本チェック__MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn基本チェック._MyClick
        RaiseEvent _MyButtonsClick(sender, e)
        If Me.変更フラグ = False Then
            Run.DispatchPage(en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_予防計画書, 2, False)
        End If
    End Sub
    Private Sub btn支援計画__MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn支援計画._MyClick
        RaiseEvent _MyButtonsClick(sender, e)
        If Me.変更フラグ = False Then
            Run.DispatchPage(en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_予防計画書, 3, False)
        End If
    End Sub
    Private Sub btn週間計画__MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn週間計画._MyClick
        RaiseEvent _MyButtonsClick(sender, e)
        If Me.変更フラグ = False Then
            Run.DispatchPage(en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_予防計画書, 4, False)
        End If
    End Sub
    Private Sub btnサービス評価__MyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnサービス評価._MyClick
        RaiseEvent _MyButtonsClick(sender, e)
        If Me.変更フラグ = False Then
            ' Index 5 is the last page of this document.
            Run.DispatchPage(en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_予防計画書, 5, False)
        End If
    End Sub
    Private Sub btn基本情報1__MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean) Handles btn基本情報1._MyClicking
        ' Because isCancel is ByRef through both events, a subscriber that sets it to True changes
        ' the value seen by the MyButton that raised _MyClicking.
        RaiseEvent _MyButtonsClicking(sender, isCancel)
    End Sub
    Private Sub btn基本情報2__MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean) Handles btn基本情報2._MyClicking
        RaiseEvent _MyButtonsClicking(sender, isCancel)
    End Sub
    Private Sub btn基本チェック__MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean) Handles btn基本チェック._MyClicking
        RaiseEvent _MyButtonsClicking(sender, isCancel)
    End Sub
    Private Sub btn支援計画__MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean) Handles btn支援計画._MyClicking
        RaiseEvent _MyButtonsClicking(sender, isCancel)
    End Sub
    Private Sub btn週間計画__MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean) Handles btn週間計画._MyClicking
        RaiseEvent _MyButtonsClicking(sender, isCancel)
    End Sub
    Private Sub btnサービス評価__MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean) Handles btnサービス評価._MyClicking
        RaiseEvent _MyButtonsClicking(sender, isCancel)
    End Sub
End Class
