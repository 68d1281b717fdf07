Imports FCLib
Imports FirstCareV5

''' <summary>
''' Faults found re-checking issues 24-32 as a user: 利用者 基本's 新規 after a new user is saved (the screen greys its
''' own 新規 while the one care manager is preselected), and a cell preview drawn with no printer installed.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub UserBasic_NewIsOpenAgainOnceTheNewUserIsSaved()
        OnOwnDatabase(
            Sub()
                ' The one care manager, whom 新規 preselects (and so greys 新規 out).
                For Each rec As cAdo In New SelectAppend("M_登録情報_職員", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("職員コード", "CM39")
                    rec.SetString("職員名称_姓", "担当")
                    rec.SetString("有効フラグ", "1")
                    rec.SetString("職員区分43", "常勤専従")
                    rec.SetString("介護支援専門員番号", "13000039")
                    rec.SetBoolean("担当業務43_介護支援専門員", True)
                Next
                mCashManager.ReloadCashData(True)
                Run.MajorNo = en.タブボタン_番号.利用者情報
                Run.MinorNo = en.タブシート_番号.利用者情報_基本
                Run.PageNo = 0
                If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
                m利用者リスト.RenewRiyosyaList(, , , True)
                Run.Is利用者リスト座標初期化済み = True
                mFirstCare_共通情報.Selected利用者Key = ""
                Dim screen As New c利用者_基本画面()
                Run.クライアントClass = screen
                Dim form = DirectCast(Run.クライアントForm, f利用者_基本画面)
                form.Show()
                screen.クライアントForm_Myプログラム開始()
                Try
                    form.btn新規作成.PerformClick()
                    Assert.False(form.btn新規作成.Enabled)
                    Assert.Equal("CM39", form.MyCombo職員情報1._Selected職員Key)
                    form.txt姓.Text = "再確認"
                    form.txt名.Text = "一"
                    form.txt姓_かな.Text = "さいかくにん"
                    form.txt名_かな.Text = "いち"
                    form.RadioButton1.Checked = True
                    form.date生年月日._My日付 = #11/20/1938#
                    ClickClosingMessages(form.btn保存)
                    Assert.Equal(en.保存ボタン_ステータス.保存成功, SaveStatus.GetValue(screen))
                    Assert.True(form.btn新規作成.Enabled)
                Finally
                    form.Close()
                    screen.クライアントForm_Nothing()
                    Run.クライアントForm = Nothing
                    Run.クライアントClass = Nothing
                    mFirstCare_共通情報.Selected利用者Key = ""
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub CellPreview_DrawsALandscapePageTurnedWithNoPrinterInstalled()
        ' Drawing the page leaves IsPreview and Is単位_ミリ changed: put back for the other print tests.
        Dim previewing As Boolean = m印刷処理.IsPreview, mm As Boolean = fc.gグラフィック関係_印刷専用.Is単位_ミリ
        Try
            Using preview As d印刷プレビュー = New c印刷プレビュー(en.印刷_方向.横, "利用者一覧").dForm
                Dim view As cページプレビュー = preview.PrintPreviewControl1
                view.Size = New Size(800, 600)
                Using bmp As New Bitmap(800, 600)
                    view.DrawToBitmap(bmp, New Rectangle(0, 0, 800, 600))
                End Using
                Assert.True(view.AutoScrollMinSize.Width > view.AutoScrollMinSize.Height)
            End Using
        Finally
            m印刷処理.IsPreview = previewing
            fc.gグラフィック関係_印刷専用.Is単位_ミリ = mm
        End Try
    End Sub

End Class
