''' <summary>
''' The frame's side of c画面_基本: the side list (user list, staff list, ...) that Run shows next to
''' the screen is refreshed, unselected, shown or hidden on the screen's notice.
''' </summary>
Partial Public MustInherit Class c画面_基本

    ''' <summary>
    ''' The screen's side list first takes what a save left in the cache (IsCash更新あり_*: rows added,
    ''' removed or renamed), then the frame redraws it.
    ''' </summary>
    Private Sub OnNotifyカテゴリ別共通リスト_Refresh()
        Select Case 選択タブとカテゴリ別_共通リスト表示()
            Case en.XXリスト表示.利用者情報リスト : m利用者リスト.RenewCashAndRiyosyaList(False)
            Case en.XXリスト表示.職員情報リスト : m職員リスト.RenewCashAndSyokuinList(False)
            Case en.XXリスト表示.事業所情報リスト : m事業所リスト.RenewCashAndJigyosyoList(False)
            Case en.XXリスト表示.保険者情報リスト : m保険者リスト.RenewCashAndHokensyaList(False)
            Case en.XXリスト表示.保険外サービス情報リスト : m保険外サービスリスト.RenewCashAndHokengaiList(False)
            Case en.XXリスト表示.旧保険外サービス情報リスト : m旧保険外サービスリスト.RenewCashAndHokengaiList(False)
        End Select
        Run.クライアントClass_Invokeカテゴリ別共通リスト_Refresh()
    End Sub

    Private Sub OnNotifyカテゴリ別共通リスト_非選択状態()
        Run.クライアントClass_Invokeカテゴリ別共通リスト_非選択状態()
    End Sub

    Private Sub Onカテゴリ別共通リスト_表示切替(ByVal isVisible As Boolean)
        If isVisible Then
            Run.クライアントClass_Invokeカテゴリ別共通リスト_表示()
        Else
            Run.Show共通一覧リスト(選択タブとカテゴリ別_共通リスト表示(), False)
        End If
    End Sub

    ''' <summary>
    ''' Asked by the frame before a tab button leaves the screen: the same unsaved-changes question
    ''' as a page button asks, leaving for another screen (カテゴリ別共通リスト_Clicking).
    ''' </summary>
    Public Overridable Sub 画面遷移_直前確認(ByRef isCancel As Boolean)
        Is他の画面へ移ろうとしているとき = True
        カテゴリ別共通リスト_Clicking(isCancel)
        Is他の画面へ移ろうとしているとき = False
    End Sub

    ''' <summary>
    ''' Asked by the side list (Run.事業所プロパティ_一致確認) whether an office fits the service of
    ''' this screen; the balloons that need office properties list what is missing in errItems and
    ''' return False. A screen that needs none takes every office.
    ''' </summary>
    Public Overridable Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        Return True
    End Function

End Class
