Imports FCLib
Imports FirstCareV5

''' <summary>
''' The plan pages written for the build (居宅計画書 pages 2 to 7, 課題整理総括表 page 3: issue 55 item 3), opened as the
''' plan pages' bar opens them, for a user with no plan yet: the screen's start leaves their page bar enabled, so a page
''' button takes a press and dispatches its page.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub PlanPagesBar_WithNoPlanStaysEnabled()
        For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_利用者", "KYPB0002")
            rec.SetString("姓", "頁")
            rec.SetString("名", "二")
            rec.SetBoolean("有効フラグ", True)
        Next
        mCashManager.ReloadCashData(True)
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        Run.MinorNo = en.タブシート_番号.居宅サービス計画書_居宅計画書
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        m利用者リスト.RenewRiyosyaList(, , , True)
        Run.Is利用者リスト座標初期化済み = True
        mFirstCare_共通情報.Selected利用者Key = "KYPB0002"
        Dim pages As New Dictionary(Of Integer, Func(Of Abstract画面_基本_計画書関連)) From {
            {2, Function() New c計画書_計画書2()}, {3, Function() New c計画書_課題整理総括表()}, {4, Function() New c計画書_サービス担当者会議()},
            {5, Function() New c計画書_照会内容()}, {6, Function() New c計画書_モニタリング評価()}, {7, Function() New c計画書_評価表()}}
        Try
            For Each p In pages
                Run.PageNo = p.Key
                Dim screen = p.Value()()
                Run.クライアントClass = screen
                Dim form = screen.画面_クライアントForm
                form.Show()
                Try
                    screen.クライアントForm_Myプログラム開始()
                    Assert.Equal(0, screen.画面_DataSelectList.Items.Count)
                    ' A press reaches the button only while it and every control holding it are enabled.
                    Dim btn = DirectCast(form.Controls("My居宅_計画書PageButton1"), My居宅_計画書PageButton).btn計画書1
                    Assert.True(btn.Enabled, "page " & p.Key)
                    Dim dispatched As Integer = 0
                    AddHandler btn._MyClick, Sub(s, e) dispatched += 1
                    ' The frame's re-entry guard keeps Run.DispatchPage (which needs the main frame) from going on.
                    Run.クライアントClassの多重呼出し禁止 = True
                    FollowUpTests.Press(btn)
                    Assert.Equal(1, dispatched)
                Finally
                    Run.クライアントClassの多重呼出し禁止 = False
                    form.Close()
                    screen.クライアントForm_Nothing()
                End Try
            Next
        Finally
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
            mFirstCare_共通情報.Selected利用者Key = ""
        End Try
    End Sub

End Class
