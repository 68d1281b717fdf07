''' <summary>
''' Provides two buttons that switch between the per-user list and the per-user/per-provider list
''' pages of schedule management. Before a switch, the clicking handler raises _MyButtonsClicking so
''' a host can cancel, then runs the client's category-list check. Each click then raises
''' _MyButtonsClick and dispatches the page only when 変更フラグ is False. On load, the button for the
''' current page is disabled and styled as selected.
''' </summary>
Public Class My予定管理_提供モード_一覧PageButton

    ''' <summary>
    ''' 画面選択の番号の定義
    ''' </summary>
    Public Enum enum予定管理_一覧画面 As Integer
        利用者別一覧
        利用者_事業者別
    End Enum



    ''' <summary>
    ''' When True, clicks still raise _MyButtonsClick but no page dispatch happens.
    ''' </summary>
    Public 変更フラグ As Boolean

    Public Event _MyButtonsClick(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event _MyButtonsClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

    Private Sub btn利用者別一覧_MyClick(sender As Object, e As EventArgs) Handles btn利用者別一覧._MyClick

        RaiseEvent _MyButtonsClick(sender, e)
        If 変更フラグ = False Then
            Call Run.DispatchPage(en.タブボタン_番号.予定管理, en.タブシート_番号.予定管理_一覧, enum予定管理_一覧画面.利用者別一覧, False)
        End If


    End Sub

    Private Sub btn利用者_事業者別一覧_MyClick(sender As Object, e As EventArgs) Handles btn利用者_事業者別一覧._MyClick

        RaiseEvent _MyButtonsClick(sender, e)
        If 変更フラグ = False Then
            Call Run.DispatchPage(en.タブボタン_番号.予定管理, en.タブシート_番号.予定管理_一覧, enum予定管理_一覧画面.利用者_事業者別, False)
        End If


    End Sub

    Private Sub My予定管理_一覧PageButton_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim cont() As MyButton = {btn利用者別一覧, btn利用者_事業者別一覧}

        For i = 0 To cont.Length - 1
            ' Array order matches the enum order, so PageNo 0 marks the per-user list button and 1
            ' the provider button.
            If i = Run.PageNo Then
                With cont(i)
                    .Enabled = False
                    ' Copying the selected colours into the disabled colours makes the current
                    ' page's button look selected rather than greyed out.
                    ._My無効_右下枠色 = ._My選択中_右下枠色
                    ._My無効_左上枠色 = ._My選択中_左上枠色
                    ._My無効_表面色 = ._My選択中_表面色
                    ._My無効_文字色 = ._My選択中_文字色
                End With
            Else
                cont(i).Enabled = True
            End If
        Next


    End Sub

    Private Sub 画面遷移ボタン_MyClicking(sender As MyButton, ByRef isCancel As Boolean) Handles btn利用者別一覧._MyClicking, btn利用者_事業者別一覧._MyClicking
        ' Raised before the client check, so a handler can set isCancel and the client call
        ' receives that value.
        RaiseEvent _MyButtonsClicking(sender, isCancel)
        Run.クライアントClass.Is他の画面へ移ろうとしているとき = True
        Call Run.クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        Run.クライアントClass.Is他の画面へ移ろうとしているとき = False

    End Sub

End Class
