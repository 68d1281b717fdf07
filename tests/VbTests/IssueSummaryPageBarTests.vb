Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 55 item 3 (on DataLayerTests' database): 課題整理総括表 of a user with no plan yet, opened as the plan pages'
''' bar opens it; its page bar still takes a press and dispatches the page pressed.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub IssueSummaryPageBar_WithNoPlanDispatchesThePagePressed()
        For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_利用者", "KYPB0001")
            rec.SetString("姓", "頁")
            rec.SetString("名", "一")
            rec.SetBoolean("有効フラグ", True)
        Next
        mCashManager.ReloadCashData(True)
        ' As Run.DispatchPage(居宅サービス計画, 居宅計画書, 1) with the user chosen in the user list.
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        Run.MinorNo = en.タブシート_番号.居宅サービス計画書_居宅計画書
        Run.PageNo = 1
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        m利用者リスト.RenewRiyosyaList(, , , True)
        Run.Is利用者リスト座標初期化済み = True
        mFirstCare_共通情報.Selected利用者Key = "KYPB0001"
        Dim screen As New c計画書_課題整理総括表()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f計画書_課題整理総括表)
        form.Show()
        screen.クライアントForm_Myプログラム開始()
        Dim dispatched As New List(Of Integer)
        Try
            Assert.Equal(0, form.cmb作成日.Items.Count)
            Dim btn = form.My居宅_計画書PageButton1.btn計画書2
            AddHandler btn._MyClick, Sub(s, e) dispatched.Add(CType(s, MyButton).TabIndex)
            ' A press reaches the button only while it and every control holding it are enabled.
            Assert.True(btn.Enabled)
            ' The frame's re-entry guard keeps Run.DispatchPage (which needs the main frame) from going on.
            Run.クライアントClassの多重呼出し禁止 = True
            Dim args As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
            Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            GetType(Control).GetMethod("OnMouseDown", flags).Invoke(btn.PictureBox1, New Object() {args})
            GetType(Control).GetMethod("OnMouseUp", flags).Invoke(btn.PictureBox1, New Object() {args})
            Assert.Equal({2}, dispatched) ' page 2 of 居宅計画書: 計画書(2)
        Finally
            Run.クライアントClassの多重呼出し禁止 = False
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
            mFirstCare_共通情報.Selected利用者Key = ""
        End Try
    End Sub

End Class
