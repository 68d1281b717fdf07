''' <summary>
''' A row of page-switching buttons for the care plan screens. On load, the button whose TabIndex
''' equals PageNo is disabled and all others are enabled. A click first raises a cancellable event
''' and runs the client's shared check, then dispatches to the page numbered by the clicked button's
''' TabIndex.
''' </summary>
Public Class My居宅_計画書PageButton
    Public 変更フラグ As Boolean = False

    ''' <summary>
    ''' Toggles six buttons together; btn計画書1 and btn週間計画表 are left as they are.
    ''' </summary>
    Public Sub 計画書1未作成時(ByVal isEnabled As Boolean)
        Me.btn計画書2.Enabled = isEnabled
        Me.btn課題整理総括表.Enabled = isEnabled
        Me.btn担当者会議.Enabled = isEnabled
        Me.btn照会内容.Enabled = isEnabled
        Me.btnモニタリング.Enabled = isEnabled
        Me.btn評価表.Enabled = isEnabled
    End Sub

    Private Sub My居宅_計画書PageButton_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim allButtons As New List(Of MyButton)
        allButtons.Add(Me.btn計画書1)
        allButtons.Add(Me.btn課題整理総括表)
        allButtons.Add(Me.btn計画書2)
        allButtons.Add(Me.btn週間計画表)
        allButtons.Add(Me.btn担当者会議)
        allButtons.Add(Me.btn照会内容)
        allButtons.Add(Me.btnモニタリング)
        allButtons.Add(Me.btn評価表)

        For Each pageButton As MyButton In allButtons
            With pageButton
                ' TabIndex serves as the page number, so the current page's button is the one
                ' disabled.
                If .TabIndex = PageNo Then
                    .Enabled = False
                Else
                    '無効状態時の背景色変更
                    .[_My無効_表面色] = Color.White
                    .[_My無効_文字色] = Color.Black
                    ' The disabled state keeps the normal border colours, so a button later
                    ' disabled by 計画書1未作成時 still shows normal borders.
                    .[_My無効_左上枠色] = .[_My通常_左上枠色]
                    .[_My無効_右下枠色] = .[_My通常_右下枠色]

                    .Enabled = True
                End If
            End With
        Next
    End Sub

    Public Event _MyButtonsClick(ByVal sender As Object, ByVal e As EventArgs)
    Public Event _MyButtonsClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

    Private Sub 画面遷移ボタン_MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean) Handles btn計画書1._MyClicking, btn計画書2._MyClicking, btn週間計画表._MyClicking, btn担当者会議._MyClicking, btn照会内容._MyClicking, btnモニタリング._MyClicking, btn課題整理総括表._MyClicking, btn評価表._MyClicking
        ' Listeners may set isCancel ByRef. The same flag is then passed to カテゴリ別共通リスト_Clicking,
        ' even if a listener already set it. Is他の画面へ移ろうとしているとき is True only during that call.
        RaiseEvent _MyButtonsClicking(sender, isCancel)

        クライアントClass.Is他の画面へ移ろうとしているとき = True
        クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        クライアントClass.Is他の画面へ移ろうとしているとき = False
    End Sub

    Private Sub 画面遷移ボタン_MyClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn計画書1._MyClick, btn計画書2._MyClick, btn週間計画表._MyClick, btn担当者会議._MyClick, btn照会内容._MyClick, btnモニタリング._MyClick, btn課題整理総括表._MyClick, btn評価表._MyClick
        ' The clicked button's TabIndex picks the sheet within the 居宅サービス計画 tab.
        Call DispatchPage(en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_居宅計画書, CType(sender, MyButton).TabIndex, False)
    End Sub
End Class
