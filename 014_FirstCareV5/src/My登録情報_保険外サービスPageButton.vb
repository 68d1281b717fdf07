' Two mode buttons switch the non-insurance-service registration sheet between page 0 and page 1.
' Each click is re-raised to the host, then dispatched unless 変更フラグ is set. On load, the labels
' are adjusted and the button for the current page is disabled.
Imports FCLib

Public Class My登録情報_保険外サービスPageButton
    ''' <summary>
    ''' When True, clicks still raise _MyButtonsClick but skip DispatchPage.
    ''' </summary>
    Public 変更フラグ As Boolean

    Public Event _MyButtonsClick(ByVal sender As Object, ByVal e As EventArgs)
    Public Event _MyButtonsClicking(sender As MyButton, ByRef isCancel As Boolean)

    Private Sub btn提供モード_MyClick(sender As Object, e As EventArgs) Handles btn提供モード._MyClick
        RaiseEvent _MyButtonsClick(sender, e)

        If 変更フラグ = False Then

            ' Stays on whichever sheet variant is current; page index 0 is the provision mode.
            If Run.MinorNo = en.タブシート_番号.各種登録情報_旧保険外サービス Then
                Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_旧保険外サービス, 0, False)
            Else
                Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_保険外サービス, 0, False)
            End If
        End If

    End Sub
    Public Sub btn提供モード_MyClicking(sender As MyButton, ByRef isCancel As Boolean) Handles btn提供モード._MyClicking
        ' isCancel is passed ByRef so listeners can cancel the click.
        RaiseEvent _MyButtonsClicking(sender, isCancel)
    End Sub

    Private Sub btn居住モード_MyClick(sender As Object, e As EventArgs) Handles btn居住モード._MyClick
        RaiseEvent _MyButtonsClick(sender, e)

        If 変更フラグ = False Then

            If Run.MinorNo = en.タブシート_番号.各種登録情報_旧保険外サービス Then
                ' Page index 1 is the residence mode.
                Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_旧保険外サービス, 1, False)
            Else
                Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_保険外サービス, 1, False)
            End If

        End If

    End Sub
    Private Sub btn居住モード_MyClicking(sender As MyButton, ByRef isCancel As Boolean) Handles btn居住モード._MyClicking
        RaiseEvent _MyButtonsClicking(sender, isCancel)
    End Sub


    Private Sub MyPageButton_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim btns() As MyButton = {Me.btn提供モード, Me.btn居住モード}
        If fc.Is居宅支援モード OrElse fc.Isサービス提供モード Then
            btn居住モード._My文字列 = xConst.Get居住サービス_名称()
        End If

        If Run.MinorNo = en.タブシート_番号.各種登録情報_旧保険外サービス Then
            btn提供モード._My文字列 = "居宅介護支援／居宅介護サービス"
        End If

        ' An array position equals a page index, so PageNo 1 disables btn居住モード.
        For i = 0 To btns.Length - 1
            If i = Run.PageNo Then
                btns(i).Enabled = False
            Else
                btns(i).Enabled = True
            End If
        Next

    End Sub

    Private Sub 画面遷移ボタン_MyClicking(sender As MyButton, ByRef isCancel As Boolean) Handles _
        btn居住モード._MyClicking,
        btn提供モード._MyClicking

        ' The flag is set only around the call, so カテゴリ別共通リスト_Clicking sees a move in progress and
        ' may set isCancel.
        Run.クライアントClass.Is他の画面へ移ろうとしているとき = True
        Run.クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        Run.クライアントClass.Is他の画面へ移ろうとしているとき = False

    End Sub

End Class
