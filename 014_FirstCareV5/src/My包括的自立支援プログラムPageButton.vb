''' <summary>
''' A row of eight page buttons for the comprehensive self-reliance support assessment screen. The
''' constructor disables the button for the current page and restyles the others. Before a move, the
''' clicking handler lets listeners and the client class cancel it. The click handler then opens the
''' page numbered by the clicked button's TabIndex.
''' </summary>
Public Class My包括的自立支援プログラムPageButton
    Public Event _MyButtonsClick(sender As Object, e As EventArgs)
    Public Event _MyButtonsClicking(sender As MyButton, ByRef isCancel As Boolean)

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        'ボタンの初期設定
        Dim b As MyButton
        ' Each button's TabIndex acts as its page number, so it must agree with Run.PageNo and
        ' with the value later passed to DispatchPage.
        For Each b In New MyButton() {Me.btn検討, Me.btnチェック1, Me.btnチェック2, Me.btnチェック3, Me.btnチェック4, Me.btnチェック5, Me.btnチェック6, Me.btnチェック7}
            With b
                '今自分がいるページなら
                If .TabIndex = Run.PageNo Then
                    .Enabled = False
                Else
                    ._My無効_表面色 = Color.White
                    ._My無効_文字色 = Color.Black

                    ' The disabled border colours are copied from the normal ones, so a button
                    ' disabled later keeps its usual frame.
                    ._My無効_左上枠色 = ._My通常_左上枠色
                    ._My無効_右下枠色 = ._My通常_右下枠色

                    .Enabled = True
                End If

            End With

        Next
    End Sub

    '************************************************************
    'メニュー(タブ）移動用ボタンクリック処理
    '************************************************************
    Private Sub 画面遷移ボタン_MyClicking(sender As MyButton, ByRef isCancel As Boolean) Handles btn検討._MyClicking, btnチェック1._MyClicking, btnチェック2._MyClicking, btnチェック3._MyClicking, btnチェック4._MyClicking, btnチェック5._MyClicking, btnチェック6._MyClicking, btnチェック7._MyClicking
        RaiseEvent _MyButtonsClicking(sender, isCancel)
        ' The flag is raised only around the cancel check and is cleared straight after it.
        Run.クライアントClass.Is他の画面へ移ろうとしているとき = True
        Run.クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        Run.クライアントClass.Is他の画面へ移ろうとしているとき = False
    End Sub

    Private Sub 画面遷移ボタン_MyClick(sender As Object, e As System.EventArgs) Handles btn検討._MyClick, btnチェック1._MyClick, btnチェック2._MyClick, btnチェック3._MyClick, btnチェック4._MyClick, btnチェック5._MyClick, btnチェック6._MyClick, btnチェック7._MyClick

        ' The assessment tab and its comprehensive-support sheet are fixed; only the sender's
        ' TabIndex varies.
        Run.DispatchPage(en.タブボタン_番号.アセスメント, en.タブシート_番号.アセスメント_包括的自立支援, CType(sender, MyButton).TabIndex, False)
    End Sub
End Class
